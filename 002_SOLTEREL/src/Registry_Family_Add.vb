''' <summary>
''' Picks the family person a registry entry links to. In: pass4 person id and pass5 surname id of
''' the current link (0 for none). Out: pass3 = -1 when cancelled; otherwise pass1 person id,
''' pass2 surname id and PassB the family text (Find_Family_Details with a plain "&amp;").
''' </summary>
Public Class Registry_Family_Add
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>False where the caller's pass4/pass5 carry no current link.</summary>
    Protected Overridable ReadOnly Property Preselect As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub Registry_Family_Add_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass3 = -1
        Load_People_List()
    End Sub

    Private Sub Load_People_List()
        People_List.Items.Clear()
        Dim search As String = UCase(Trim(Search_in.Text))
        OpenSV("SELECT * FROM [Qry_Registry_Connect_People] ORDER BY [Surname], [Name];")
        For i As Integer = 0 To MaxRowSV
            Dim text As String = ViewSV("Surname", i) & ", " & ViewSV("Name", i)
            If search <> "" AndAlso InStr(UCase(text), search) = 0 Then Continue For
            ListBuild2(People_List, text, ViewSV("Person_ID", i), ViewSV("Surname_ID", i))
            If Preselect AndAlso ViewSV("Person_ID", i) = pass4 AndAlso ViewSV("Surname_ID", i) = pass5 Then People_List.SelectedIndex = People_List.Items.Count - 1
        Next
    End Sub

    Private Sub Search_in_TextChanged(sender As Object, e As EventArgs) Handles Search_in.TextChanged
        Load_People_List()
    End Sub

    Private Sub People_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles People_List.SelectedIndexChanged
        btn_Ok.Enabled = People_List.SelectedIndex > -1
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click, People_List.DoubleClick
        If People_List.SelectedIndex = -1 Then Exit Sub
        pass1 = ListItemD2(People_List, 1)
        pass2 = ListItemD2(People_List, 2)
        PassB = Registry_Common.Find_Family_Details(pass2, pass1, 1)
        pass3 = 0
        Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass3 = -1
        Close()
    End Sub
End Class

''' <summary>
''' Lets the user set the country and state used for mapping and stores them as a single record. On
''' load it fills both fields from row 0 of Tbl_google_map, if present. OK requires a country,
''' writes both values to that table and saves them. When Cloud_Active is -1 it also writes them to
''' a cloud text file. The shared pass1 is left at 0 after OK or -1 after Button2, and a value of
''' 456 on load adjusts Label1 once.
''' </summary>
Public Class Mapping_Setup
    Private Sub Btn_OK_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click

        ' Only the country is required; a blank or whitespace-only state is accepted and stored
        ' empty.
        If Len(Trim(live_country.Text)) = 0 Then
            MsgBox("Please enter the country that Pastoral Care is being run in", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Exit Sub
        End If

        ' A MaxrowsGSE of -1 means the table has no rows, so one is added; otherwise row 0 is
        ' overwritten, keeping one record.
        DB_Global_Edit_Single.OpenGSE("Tbl_google_map")

        'If no data then Add.
        If MaxrowsGSE = -1 Then
            DB_Global_Edit_Single.AddRowGSE()
            DB_Global_Edit_Single.RowDataGSE("Country", Trim(live_country.Text))
            DB_Global_Edit_Single.RowDataGSE("State", Trim(live_State.Text))
            DB_Global_Edit_Single.UpdateRowGSE()
            DB_Global_Edit_Single.SaveGSE()   'Writes to Disk
        Else
            'Otherwise Update Current Record
            DB_Global_Edit_Single.EditGSE("Country", 0, Trim(live_country.Text))
            DB_Global_Edit_Single.EditGSE("State", 0, Trim(live_State.Text))
            DB_Global_Edit_Single.SaveGSE()  'Writes to Disk
        End If

        Dim tmp1 As String, tmp2 As String
        tmp1 = Trim(live_country.Text)
        tmp2 = Trim(live_State.Text)

        pass1 = 0
        If Cloud_Active = -1 Then
            Dim path As String
            ' The StreamWriter replaces any existing file, with the country on the first line and
            ' the state on the second.
            path = Cloud_Family_File_Setup.Cloud_Mapping_Area_Setup()
            Dim objWriter As New System.IO.StreamWriter(path)
            objWriter.WriteLine(Trim(live_country.Text))
            objWriter.WriteLine(Trim(live_State.Text))
            objWriter.Close()
            objWriter.Dispose()
        End If

        Me.Close()

    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' -1 marks a cancel, and nothing is written.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Mapping_Setup_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Its callers dispose it once ShowDialog returns: Mono's ShowDialog throws on a dialog disposed while it is still being shown
    End Sub

    Sub New()

        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Mapping_Setup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
            DB_Global_View_Single.OpenGSV("Tbl_google_map")

            ' Only row 0 is read, which is the row OK writes.
            If MaxrowsGSV > -1 Then
                Dim tmp1 As String, tmp2 As String
                tmp1 = CStr(DB_Global_View_Single.ViewGSV("country", 0))
                tmp2 = CStr(DB_Global_View_Single.ViewGSV("State", 0))
                live_country.Text = tmp1
                live_State.Text = tmp2
            End If

        ' 456 is reset to 0 so the label change applies to this opening only.
        If pass1 = 456 Then
            pass1 = 0

            Me.Label1.Height = 63
            Me.Label1.Top = 28

        End If

    End Sub
End Class

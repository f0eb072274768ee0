Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' Wedding registry report (1205): a marriage a row, from the marriage records the selection leaves in PassH
''' (ordered by surname when pass9 is -1, else by date, the queries Record_Selection lists them with): the
''' date, the groom and the bride, and the notes. As the commitment and funeral reports: pass4 -1 prints only
''' the records in Global_pass1, pass8 -1 puts each on its own page.
''' </summary>
Public Class Registry_Weddings_Full
    Inherits People_List_Report

    Protected Show_Notes As Boolean = True

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
        Adds_To_Send_List = False
    End Sub

    Protected Overrides Sub Open_Tables()
        Setup_Report_Data_Tables()
        If pass9 = -1 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Find_Marriage_Order_Surname1] " & PassH & ";")
        Else
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Find_Marriage_Order_Date1] " & PassH & ";")
        End If
    End Sub

    Protected Overrides Function Next_Row() As Boolean
        Do
            pos += 1
            If pos > MaxRowSV Then Return False
        Loop While pass4 = -1 AndAlso Array.IndexOf(Global_pass1, CInt(DB_Family_View_Single.ViewSV("Marriage_Record_id", pos))) < 0
        pass1 = pos
        surname.Text = CStr(DB_Family_View_Single.ViewSV("Marriage_Date", pos))
        Adult_name.Text = Trim(DB_Family_View_Single.ViewSV("Groom_Given", pos) & " " & DB_Family_View_Single.ViewSV("Groom_Surname", pos)) & " & " &
                          Trim(DB_Family_View_Single.ViewSV("Bride_Given", pos) & " " & DB_Family_View_Single.ViewSV("Bride_Surname", pos))
        children_Name.Text = ""
        If Show_Notes AndAlso Dtset_S_V.Tables("QRY_1").Columns.Contains("Marriage_Notes") Then children_Name.Text = CStr(DB_Family_View_Single.ViewSV("Marriage_Notes", pos))
        If pass8 = -1 Then Detail1.NewPage = NewPage.After
        Return True
    End Function
End Class

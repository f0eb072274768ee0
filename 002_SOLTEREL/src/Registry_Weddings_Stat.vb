''' <summary>
''' Wedding registry statistics (1206), as Registry_Commitment_Stat: how many of the selected marriages (PassH)
''' each officiating person and each location has, a row each.
''' </summary>
Public Class Registry_Weddings_Stat
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
    End Sub

    Protected Overrides Sub Open_Tables()
        Setup_Report_Data_Tables()
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Qry_Registry_Find_Marriage_Order_Date1] " + PassH + ";")
        Dim total As Integer = Dtset_S_V4.Tables(0).Rows.Count
        Stat_Rows = New List(Of String())
        DB_Family_View_Single2.OpenSV2("Qry_Registry_Officiating_list")
        For i = 0 To MaxRowSV2
            Add_Stat(CStr(DB_Family_View_Single2.ViewSV2("Officiating", i)), Dtset_S_V4.Tables(0).Select("Officating_id=" & CStr(DB_Family_View_Single2.ViewSV2("Officiating_id", i))).Length, total)
        Next
        DB_Family_View_Single3.OpenSV3("Qry_Registry_Location_List")
        For i = 0 To MaxRowSV3
            Add_Stat(CStr(DB_Family_View_Single3.ViewSV3("Location", i)), Dtset_S_V4.Tables(0).Select("Location_id=" & CStr(DB_Family_View_Single3.ViewSV3("Location_id", i))).Length, total)
        Next
    End Sub
End Class

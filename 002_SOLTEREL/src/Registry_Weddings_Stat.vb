''' <summary>
''' Wedding registry statistics (1206), as Registry_Commitment_Stat: how many of the selected marriages (PassH)
''' each officiating person and each location has, a row each.
''' </summary>
Public Class Registry_Weddings_Stat
    Inherits People_List_Report

    Private Officiating As New List(Of String)
    Private Locations As New List(Of String)

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
    End Sub

    Protected Overrides Sub Open_Tables()
        Setup_Report_Data_Tables()
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Qry_Registry_Find_Marriage_Order_Date1] " + PassH + ";")
        DB_Family_View_Single2.OpenSV2("Qry_Registry_Officiating_list")
        For i = 0 To MaxRowSV2
            Officiating.Add(DB_Family_View_Single2.ViewSV2("Officiating", i) & ": " & Dtset_S_V4.Tables(0).Select("Officating_id=" & CStr(DB_Family_View_Single2.ViewSV2("Officiating_id", i))).Length)
        Next
        DB_Family_View_Single3.OpenSV3("Qry_Registry_Location_List")
        For i = 0 To MaxRowSV3
            Locations.Add(DB_Family_View_Single3.ViewSV3("Location", i) & ": " & Dtset_S_V4.Tables(0).Select("Location_id=" & CStr(DB_Family_View_Single3.ViewSV3("Location_id", i))).Length)
        Next
    End Sub

    Protected Overrides Function Next_Row() As Boolean
        pos += 1
        If pos >= Math.Max(Officiating.Count, Locations.Count) Then Return False
        surname.Text = If(pos < Officiating.Count, Officiating(pos), "")
        Adult_name.Text = If(pos < Locations.Count, Locations(pos), "")
        children_Name.Text = ""
        Return True
    End Function
End Class

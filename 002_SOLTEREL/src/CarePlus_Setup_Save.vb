Imports System.IO

''' <summary>
''' CarePlus_Setup's saves (through Setup_List_Save): the compliance areas (tbl_careplus_compliance, new ids of
''' 33) and each area's risks, statuses, reviews, procedures, events, comments and incidents (new ids of 34 to
''' 40), as CarePlus_Setup loads them.
''' </summary>
Partial Public Class CarePlus_Setup

    Private Shared Function Id_Of_Item(item As Object) As Integer
        Return If(TypeOf item Is CarePlus_Compliance_temData, CType(item, CarePlus_Compliance_temData).Value1, CType(item, ItemData).Value1)
    End Function

    Private Sub Save_CarePlus_Compliance(ByVal list_box As ListBox, ByVal Table As String, ByVal Item_ID As String, ByVal Item_Description As String,
                                         ByVal Item_Position As String, ByVal Unique_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_Setup_List(list_box, "SELECT * FROM [" & Table & "];", Item_ID, Item_Description, Item_Position, Unique_id, "", 0, "", AddressOf Id_Of_Item, Nothing, Cloud_Writer)
    End Sub

    Private Sub Save_CarePlus_Part(ByVal list_box As ListBox, ByVal SQL As String, ByVal compliance_id As Integer, ByVal Cloud_Writer As StreamWriter,
                                   ByVal Item_ID As String, ByVal Item_Description As String, ByVal Unique_id As Integer)
        Save_Setup_List(list_box, SQL, Item_ID, Item_Description, "Position1", Unique_id, "compliance_id", compliance_id, "", AddressOf Id_Of_Item, Nothing, Cloud_Writer)
    End Sub

    Private Sub Save_CarePlus_Risk(ByVal list_box As ListBox, ByVal SQL As String, ByVal compliance_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_CarePlus_Part(list_box, SQL, compliance_id, Cloud_Writer, "risk_id", "risk", 34)
    End Sub

    Private Sub Save_CarePlus_Status(ByVal list_box As ListBox, ByVal SQL As String, ByVal compliance_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_CarePlus_Part(list_box, SQL, compliance_id, Cloud_Writer, "status_id", "status", 35)
    End Sub

    Private Sub Save_CarePlus_Reviews(ByVal list_box As ListBox, ByVal SQL As String, ByVal compliance_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_CarePlus_Part(list_box, SQL, compliance_id, Cloud_Writer, "reviews_id", "reviews", 36)
    End Sub

    Private Sub Save_CarePlus_Procedure(ByVal list_box As ListBox, ByVal SQL As String, ByVal compliance_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_CarePlus_Part(list_box, SQL, compliance_id, Cloud_Writer, "procedure_id", "procedure1", 37)
    End Sub

    Private Sub Save_CarePlus_Event(ByVal list_box As ListBox, ByVal SQL As String, ByVal compliance_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_CarePlus_Part(list_box, SQL, compliance_id, Cloud_Writer, "event_id", "event", 38)
    End Sub

    Private Sub Save_CarePlus_Comment(ByVal list_box As ListBox, ByVal SQL As String, ByVal compliance_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_CarePlus_Part(list_box, SQL, compliance_id, Cloud_Writer, "comment_id", "comment", 39)
    End Sub

    Private Sub Save_CarePlus_Incident(ByVal list_box As ListBox, ByVal SQL As String, ByVal compliance_id As Integer, ByVal Cloud_Writer As StreamWriter)
        Save_CarePlus_Part(list_box, SQL, compliance_id, Cloud_Writer, "incident_id", "incident", 40)
    End Sub
End Class

''' <summary>
''' The CarePlus (Child Safe) setup's list items, the compliance areas with their lists and the users with their
''' permissions, and the routines that read them back out of the setup's list boxes.
''' </summary>
Module CarePlus_Setup_Module
    ''' <summary>A compliance area in the CarePlus setup: its name, id and the items of its seven lists (risk,
    ''' status, reviews, procedure, event, comment and incident), copied when the item is made.</summary>
    Public Class CarePlus_Compliance_temData
        Public Value1 As Integer
        Public Description As String
        Public Lists As Object()() = New Object(7)() {}
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal Risk As ListBox, ByVal Status As ListBox, ByVal Reviews As ListBox,
                       ByVal Procedure As ListBox, ByVal Events As ListBox, ByVal Comment As ListBox, ByVal Incident As ListBox)
            Value1 = First_Integer
            Description = NewItem
            Dim source() As ListBox = {Nothing, Risk, Status, Reviews, Procedure, Events, Comment, Incident}
            For i As Integer = 1 To 7
                Lists(i) = source(i).Items.Cast(Of Object)().ToArray()
            Next
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class

    ''' <summary>A CarePlus user: name, id, password and the twelve permission flags.</summary>
    Public Class Careplus_Security_ItemData
        Public Value1 As Integer
        Public Value2 As String
        Public Permissions() As Integer
        Public Description As String
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object, ByVal First_String As String, ByVal Permission() As Integer)
            Value1 = First_Integer
            Value2 = First_String
            Permissions = CType(Permission.Clone(), Integer())
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            ToString = Description
        End Function
    End Class

    ''' <summary>Fills list_box with list number Which (1 risk ... 7 incident) of the compliance area at pos.</summary>
    Public Sub CarePlus_Load_List(ByVal Compliance As ListBox, ByVal list_box As ListBox, ByVal pos As Integer, ByVal Which As Integer)
        list_box.Items.Clear()
        list_box.Items.AddRange(CType(Compliance.Items(pos), CarePlus_Compliance_temData).Lists(Which))
    End Sub

    Public Sub Compliance_Load_id(ByVal Compliance As ListBox, ByRef id As Integer, ByVal pos As Integer)
        id = CType(Compliance.Items(pos), CarePlus_Compliance_temData).Value1
    End Sub

    Public Sub Security_Careplus_Load_id(ByVal Users As ListBox, ByRef id As Integer, ByVal pos As Integer)
        id = CType(Users.Items(pos), Careplus_Security_ItemData).Value1
    End Sub

    ''' <summary>Copies the permission flags of the user at pos into permissions.</summary>
    Public Sub Security_Careplus_Integer_Array(ByVal Users As ListBox, ByRef permissions() As Integer, ByVal pos As Integer)
        Dim p() As Integer = CType(Users.Items(pos), Careplus_Security_ItemData).Permissions
        If permissions Is Nothing OrElse UBound(permissions) < UBound(p) Then ReDim permissions(UBound(p))
        Array.Copy(p, permissions, p.Length)
    End Sub

    Public Sub Security_Careplus_String_Array(ByVal Users As ListBox, ByRef text As String, ByVal pos As Integer)
        text = CType(Users.Items(pos), Careplus_Security_ItemData).Value2
    End Sub
End Module

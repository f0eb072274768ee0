' Holds the setup assistant's list-item type and helpers that read it back from a ListBox.
' Conflict_Setup_ItemData pairs an ID, typ and Append value with display text that ToString
' returns, so a ListBox shows only the text. Each Conflict_Load_* helper casts the item at a given
' index back to that type and writes one field into a ByRef argument.
Imports System.Data.SqlClient
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Xceed.Ftp

Module Setup_Module

#Region "Setup Assistant"

    Public Class Conflict_Setup_ItemData
        Public ID As Integer
        Public typ As Integer
        Public Description As String
        Public Append As Integer
        Public Sub New(ByVal NewItem As String, ByVal id_in As Integer, ByVal typ_in As Integer, append_in As Integer)
            ID = id_in
            typ = typ_in
            Append = append_in
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Sub Conflict_Load_ID(ByRef Conflict_Names As ListBox, ByRef id_Data As Integer, ByVal pos As Integer)
        ' An out-of-range pos throws, and an item of another type fails the CType cast.
        id_Data = CType(Conflict_Names.Items.Item(pos), Conflict_Setup_ItemData).ID
    End Sub
    Public Sub Conflict_Load_Type(ByRef Conflict_Names As ListBox, ByRef type_Data As Integer, ByVal pos As Integer)
        type_Data = CType(Conflict_Names.Items.Item(pos), Conflict_Setup_ItemData).typ
    End Sub
    Public Sub Conflict_Load_append(ByRef Conflict_Names As ListBox, ByRef append_Data As Integer, ByVal pos As Integer)
        append_Data = CType(Conflict_Names.Items.Item(pos), Conflict_Setup_ItemData).Append
    End Sub

#End Region

End Module

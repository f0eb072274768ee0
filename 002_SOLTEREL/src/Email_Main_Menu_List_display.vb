''' <summary>
''' Shows the members of the email list currently selected on MainMenu, one name per row. Load
''' copies that list's name and id from MainMenu's Email_List_Name. Shown then calls load_list,
''' which uses that id. A flag in tbl_list_name decides whether members are grouped into families by
''' surname or listed individually. Rows from qry_list_quick_sms then fill the members box, and the
''' total is shown at the end.
''' </summary>
Public Class Email_Main_Menu_List_display
    Dim list_id As Integer
    Private Sub Email_Main_Menu_List_display_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    Public Sub New()
        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me) 'auto changes the Mode rescaling to auto (normal) and resets the fonts to originals
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Email_Main_Menu_List_display_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        list_name.Text = MainMenu.Email_List_Name.SelectedItem.ToString
        ' list_id must be set here, before Shown runs load_list, because both of its queries are
        ' built from it.
        list_id = CInt(ListItemD(MainMenu.Email_List_Name, MainMenu.Email_List_Name.SelectedIndex))
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Public Sub load_list()
        Dim Result As Integer
        Dim member_id As Integer
        Dim last_surname As Integer
        Dim boxtext As String

        Call CommonSub.CursorBusy()
        Call OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(list_id) & ";")
        ' If the list row is missing, Result keeps its default 0, so members are listed
        ' individually.
        If MaxRowSV > -1 Then
            'is this a family list?
            If CInt(ViewSV("list_Send", 0)) = 1 Then
                'Family list = 1
                Result = -1 'surnames
            Else
                'Individual list = 0
                Result = 0 'preferred_name
            End If
        End If
        Call OpenSV("SELECT * FROM [qry_list_quick_sms] WHERE [list_id] = " & Str(list_id) & ";")
        For i As Integer = 0 To MaxRowSV
            If Result = -1 Then
                member_id = CInt(ViewSV("surname_id", i))
                ' Only consecutive rows with the same surname_id are merged, so the grouping
                ' relies on the query's row order: ids 5, 5, 7 give two entries. Because
                ' last_surname starts at 0, a surname_id of 0 is never added.
                If last_surname <> member_id Then
                    last_surname = member_id
                    members.Items.Add(ViewSV("surname", i) & " Family")
                End If
            Else
                Dim Preferred_Name As String = CStr(ViewSV("preferred_name", i))
                Dim Name As String = CStr(ViewSV("name", i))
                Dim Preferred_Name_hidden As Integer = CInt(ViewSV("Preferred_Name_hidden", i))
                ' The preferred name is shown only when it is non-empty and its hidden flag is 0;
                ' otherwise name is used.
                If Len(Preferred_Name) > 0 Then
                    If Preferred_Name_hidden = 0 Then
                        boxtext = Preferred_Name
                    Else
                        boxtext = Name
                    End If
                Else
                    boxtext = Name
                End If
                members.Items.Add(ViewSV("surname", i) & " " & boxtext)   'show surname and name
            End If
        Next
        ' In family mode this counts families, not people.
        record_no.Text = "Members Total = " & Trim(Str(members.Items.Count))
        Call CommonSub.CursorFree()
    End Sub

    Private Sub Email_Main_Menu_List_display_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()        'needed to get the table to display properly before reading
        load_list()
    End Sub
End Class

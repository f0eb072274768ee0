''' <summary>
''' Edits a contact list in a grid and keeps it in the C_Contacts.dat file under path, one
''' comma-separated line per contact. Load reads the file into the rows, and editing or deleting
''' marks the change flag. Closing checks the flag: when it is set, the tick boxes are checked
''' against their detail cells, the user may cancel, and the file is rewritten from the grid. The
''' three tick columns 0, 1 and 2 pair with the detail columns 5, 6 and 7. A tick is only kept when
''' its paired cell has text.
''' </summary>
Public Class Contact
    ''' <summary>
    ''' Set to -1 once the form has been shown.
    ''' </summary>
    Dim loaded As Int32
    ''' <summary>
    ''' Change flag: 0 after load, -1 after any cell value change or delete. Only -1 makes closing
    ''' rewrite the file.
    ''' </summary>
    Dim change As Int32

    '------------------------------------------------------------
    'HELP USER CONTROL
    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        contact_list_filter.Focus()
        Help_Setup.LoadHelpButton(Tag)
    End Sub
    'HELP
    '------------------------------------------------------------

    Private Sub Contact_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If change = -1 Then

            'SAVES ANY CHANGES
            Dim analysis As Int32 = 0
            ' Stops at the first row where a ticked flag has an empty partner cell. For example,
            ' column 2 ticked with column 7 blank sets analysis to -1.
            For x = 0 To (Contact_list.Rows.Count - 1)
                If Contact_list.Rows(x).Cells(0).Value = True And Len(Contact_list.Rows(x).Cells(5).Value) = 0 Then
                    analysis = -1 'ERROR
                    Exit For
                End If
                If Contact_list.Rows(x).Cells(1).Value = True And Len(Contact_list.Rows(x).Cells(6).Value) = 0 Then
                    analysis = -1 'ERROR
                    Exit For
                End If
                If Contact_list.Rows(x).Cells(2).Value = True And Len(Contact_list.Rows(x).Cells(7).Value) = 0 Then
                    analysis = -1 'ERROR
                    Exit For
                End If
            Next

            'CHECKS IF ANY OF SMS A / MOBILE / EMAIL OPTION IS 1 AND IF SO CHECKS THAT INFORMATION IS ACTUALLY BEING KEEPT HERE
            Dim line As String

            If analysis = -1 Then
                line = "Analysis of the contact list has found either a mobile, phone number or email has been tagged while no information is available for that tag. These tags will automatically be turned off now." & Carriage_R_D & _
                       "Do you wish to continue?"
                ' Answering No cancels the close and writes nothing. Yes goes on to save, and the
                ' loop below writes those flags as 0.
                If MsgBox(line, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Removing the old file means the new one holds only the current grid rows.
            If IO.File.Exists(path + "C_Contacts.dat") Then IO.File.Delete(path + "C_Contacts.dat")

            Dim file As IO.StreamWriter
            file = New IO.StreamWriter(path + "C_Contacts.dat")
            Dim sms As String
            Dim mobile As String
            Dim email As String

            Dim given As String
            Dim surname As String
            Dim phone As String
            Dim mobile_ As String
            Dim email_ As String

            Dim spare As String
            Dim spare1 As String
            Dim spare2 As String

            Dim var As String

            ' Each flag is written as "0" when its paired detail is empty, otherwise as Val of the
            ' tick value. This is how the flags found above are turned off.
            For x = 0 To (Contact_list.Rows.Count - 1)

                If Len(Contact_list.Rows(x).Cells(5).Value) = 0 Then
                    sms = "0"
                Else
                    sms = Val(Contact_list.Rows(x).Cells(0).Value)
                End If
                If Len(Contact_list.Rows(x).Cells(6).Value) = 0 Then
                    mobile = "0"
                Else
                    mobile = Val(Contact_list.Rows(x).Cells(1).Value)
                End If
                If Len(Contact_list.Rows(x).Cells(7).Value) = 0 Then
                    email = "0"
                Else
                    email = Val(Contact_list.Rows(x).Cells(2).Value)
                End If

                given = Contact_list.Rows(x).Cells(3).Value
                surname = Contact_list.Rows(x).Cells(4).Value
                phone = Contact_list.Rows(x).Cells(5).Value
                mobile_ = Contact_list.Rows(x).Cells(6).Value
                email_ = Contact_list.Rows(x).Cells(7).Value
                ' Three fixed filler fields make 11 fields per line. Load reads only the first 8.
                spare = "Spare3"
                spare1 = "Spare3"
                spare2 = "Spare3"

                ' Rows with every text cell empty are not written.
                If Len(given) > 0 Or Len(surname) > 0 Or Len(phone) Or Len(mobile_) > 0 Or Len(email_) > 0 Then
                    var = sms + "," + mobile + "," + email + "," + given + "," + surname + "," + phone + "," + mobile_ + "," + email_ + "," + spare + "," + spare1 + "," + spare2
                    file.WriteLine(var)
                End If
            Next
            file.Close()
            file.Dispose()
            ' pass2 is set to 0 when the file is read on load and to -1 once it has been rewritten
            ' here.
            pass2 = -1

        End If

        ' Reached whether or not anything was saved. It is skipped only when the user cancelled
        ' above.
        MyBase.Dispose()
    End Sub


    Private Sub Contact_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    Sub New()

        ' The auto scale mode is set before the designer builds the controls, and the rescale runs
        ' after they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Contact_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Help_Setup.LoadHelp(Me)
            Change_To_Arial_10_Font(Contact_list)

            'LOADS THE SAVED CONTACTS INTO THE LIST
            If IO.File.Exists(path + "C_Contacts.dat") Then

                pass2 = 0
                Dim file2 As IO.StreamReader
                file2 = New IO.StreamReader(path + "C_Contacts.dat")
                Try
                ' Peek returns -1 at the end of the stream. A line with fewer than 8 fields
                ' throws. The outer Catch then reports it, and the rows added so far stay in the
                ' grid.
                Do While file2.Peek <> -1

                    Dim temp() As String = Split(file2.ReadLine, ",")
                    Dim r As Int32 = Contact_list.Rows.Add()
                    ' A stored "1" becomes True and "0" becomes False.
                    Contact_list.Rows.Item(r).Cells(0).Value = CBool(Val(temp(0))) 'sms
                    Contact_list.Rows.Item(r).Cells(1).Value = CBool(Val(temp(1))) 'mobile
                    Contact_list.Rows.Item(r).Cells(2).Value = CBool(Val(temp(2))) 'email
                    Contact_list.Rows.Item(r).Cells(3).Value = temp(3) 'given
                    Contact_list.Rows.Item(r).Cells(4).Value = temp(4) 'surname
                    Contact_list.Rows.Item(r).Cells(5).Value = temp(5) 'phone
                    Contact_list.Rows.Item(r).Cells(6).Value = temp(6) 'mobile
                    Contact_list.Rows.Item(r).Cells(7).Value = temp(7) 'email
                Loop
                Finally
                ' Finally closes the reader even when a bad line throws.
                file2.Close()
                file2.Dispose()
                End Try

                ' This sits inside the file-exists branch, so with no saved file these columns
                ' stay visible.
                If Val(Sms_Option) > 1 Then
                    Contact_list.Columns(0).Visible = False
                    Contact_list.Columns(5).Visible = False
                End If

            End If

            ' Setting cell values while loading raises CellValueChanged, which sets change to -1.
            ' Resetting it here keeps an unedited list from being rewritten on close.
            change = 0 'NO CHANGES YET

        Catch ex As Exception
            ' A failed load also clears the flag, so a partial list is only saved if the user then
            ' edits it.
            change = 0 'NO CHANGES YET
            Dim message As String = ""
            err("Contact load", ex, message, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_New_Click(sender As Object, e As EventArgs) Handles ToolStripButton_New.Click
        contact_list_filter.Focus()
        ' Adds a blank row and starts editing its first cell.
        Dim row As Int32 = Contact_list.Rows.Add
        Contact_list.CurrentCell = Contact_list.Item(0, row)
        Contact_list.BeginEdit(True)
    End Sub

    Private Sub ToolStripButton1_delete_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_delete.Click
        Try

            contact_list_filter.Focus()

            If Contact_list.Rows.Count = 0 Then Exit Sub

            ' The current row must also be selected, otherwise nothing is removed.
            If Contact_list.Rows(Contact_list.CurrentRow.Index).Selected = False Then
                MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If MsgBox("Do you wish to remove the current selected record?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then Contact_list.Rows.RemoveAt(Contact_list.CurrentRow.Index)

            ' The flag is set whether or not the removal was confirmed, so closing will rewrite
            ' the file.
            change = -1 'AUTO SAVES CHANGES ON CLOSE
        Catch ex As Exception
            Dim message As String = ""
            err("Contact delete", ex, message, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        ' Taking focus off the grid ends any cell edit in progress. Its value is then committed
        ' and marked before Close runs the save.
        contact_list_filter.Focus()
        Close()
    End Sub

    Private Sub Contact_list_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Contact_list.CellEndEdit
    End Sub

    'CHANGED, AUTO SAVE ON EXIT
    Private Sub Contact_list_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Contact_list.CellValueChanged
        ' Any cell edit, tick or programmatic value set marks the list for saving on close.
        change = -1
    End Sub

    Private Sub Contact_list_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Contact_list.EditingControlShowing
        Try
            Dim Tb As TextBox = e.Control
            ' The grid can reuse one editing TextBox across cells. Removing the handler first
            ' stops it from stacking up or carrying into other columns.
            RemoveHandler Tb.KeyPress, AddressOf contact_list_filter_KeyPress
            ' Only the phone and mobile columns get the key filter.
            If Contact_list.CurrentCell.ColumnIndex = 5 Or Contact_list.CurrentCell.ColumnIndex = 6 And Not e.Control Is Nothing Then
                AddHandler Tb.KeyPress, AddressOf contact_list_filter_KeyPress
            End If

        Catch ex As Exception
            Dim message As String = ""
            err("Contact Editing", ex, message, 0)
        End Try

    End Sub

    Private Sub contact_list_filter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles contact_list_filter.KeyPress
        ' The same key filter serves the filter box and the phone and mobile cell editors.
        SMS_Numbers_Only(e)
    End Sub

    Private Sub contact_list_filter_TextChanged(sender As Object, e As EventArgs) Handles contact_list_filter.TextChanged
    End Sub

    Private Sub Contact_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1

    End Sub

    Private Sub Contact_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Contact_list.CellContentClick

    End Sub
End Class

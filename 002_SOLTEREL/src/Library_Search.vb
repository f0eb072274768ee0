''' <summary>
''' Searches one of two grids on the owning Library form for a typed or scanned value and selects
''' the matching row, stepping one match per click. pass1 picks the grid (Assets_for_loaning_n or
''' record), and the checked radio button picks the column. memr keeps the row to resume from
''' between clicks, so repeated Find/Next presses walk forward and then wrap to the top. bar_serarch
''' switches a single click to exact matching. Pressing Enter turns digit strings ending in X into
''' that exact search on column 0; Owner must be a Library.
''' </summary>
Public Class Library_Search
    ''' <summary>
    ''' Row index where the next scan starts; 0 means the top. It is set to i + 1 after a substring
    ''' hit and reset to 0 when a scan ends or an exact hit is found.
    ''' </summary>
    Private memr As Integer
    ''' <summary>
    ''' When -1, the next search compares whole cells instead of substrings; only the KeyPress
    ''' handler sets it, and Btn_find_Click clears it.
    ''' </summary>
    Dim bar_serarch As Integer


    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Library_Search_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed as it closes, so this instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub Library_Search_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' RadioButton4 and RadioButton5 select columns 7 and 8, which only the record branch
        ' (pass1 other than 1) reads.
        If pass1 = 2 Then
            RadioButton4.Visible = True
            RadioButton5.Visible = True
        End If
    End Sub

    Private Sub Btn_find_Click(sender As Object, e As EventArgs) Handles Btn_find.Click
        Dim indexes As Integer = -1
        Dim kill1 As Integer
        Dim Selecting As Integer
        Dim cell As DataGridViewCell

        'Remove leading / trailing spaces before searching.
        Search_input.Text = Trim(Search_input.Text)

        ' Radio buttons map to columns 3, 0 and 1 here; if none is checked, Selecting stays 0.
        If pass1 = 1 Then
            If RadioButton1.Checked = True Then
                Selecting = 3
            End If
            If RadioButton2.Checked = True Then
                Selecting = 0
            End If
            If RadioButton3.Checked = True Then
                Selecting = 1
            End If

            ' Example: with matches at rows 2 and 5, the first click selects row 2 and sets memr
            ' to 3, and the next click starts at 3 and selects row 5.
            For i = memr To CType(Owner, Library).Assets_for_loaning_n.RowCount - 1
                indexes = i
                If bar_serarch = 0 Then
                    cell = CType(Owner, Library).Assets_for_loaning_n.Rows.Item(i).Cells(Selecting)
                    ' Case-insensitive substring test: InStr returns the 1-based position, or 0
                    ' when the text is absent.
                    If InStr(UCase(cell.Value), UCase(Search_input.Text)) > 0 Then
                        Common_DataGrid.set_Row(CType(Owner, Library).Assets_for_loaning_n, i)
                        Btn_find.Text = "Next"
                        memr = i + 1 'this line will make the next search run from the next record
                        kill1 = -1
                        Exit For
                    End If
                Else
                    cell = CType(Owner, Library).Assets_for_loaning_n.Rows.Item(i).Cells(Selecting)
                    ' Exact mode matches the whole cell ignoring case, then resets memr so the
                    ' next search starts from row 0.
                    If UCase(cell.Value) = UCase(Search_input.Text) Then
                        Common_DataGrid.set_Row(CType(Owner, Library).Assets_for_loaning_n, i)
                        memr = 0
                        kill1 = -1
                        Exit For
                    End If
                End If
            Next

            ' kill1 still 0 means this pass found nothing; memr 0 means the pass began at the top,
            ' so the grid holds no match at all.
            If kill1 = 0 Then
                If memr = 0 Then
                    MsgBox("No items found", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("No more items found", MsgBoxStyle.Information, Pc)
                End If
                Btn_find.Text = "Find"
                memr = 0
            End If
            ' Wraps memr once a hit on the final row pushes it past the end; with 10 rows, a hit
            ' at row 9 gives memr 10, which becomes 0.
            If memr > CType(Owner, Library).Assets_for_loaning_n.RowCount - 1 Then memr = 0
            ' When the scan reached the last row, with or without a hit, the cycle is over: the
            ' button reads Find again and the next click starts from the top.
            If indexes = CType(Owner, Library).Assets_for_loaning_n.RowCount - 1 Then
                Btn_find.Text = "Find"
                memr = 0
            End If
        Else

            If RadioButton1.Checked = True Then
                Selecting = 6
            End If
            If RadioButton2.Checked = True Then
                Selecting = 0
            End If
            If RadioButton3.Checked = True Then
                Selecting = 1
            End If
            If RadioButton4.Checked = True Then
                Selecting = 7
            End If
            If RadioButton5.Checked = True Then
                Selecting = 8
            End If

            ' Same stepping logic over the record grid, with radio buttons mapping to columns 6,
            ' 0, 1, 7 and 8.
            For i = memr To CType(Owner, Library).record.RowCount - 1
                indexes = i
                If bar_serarch = 0 Then
                    cell = CType(Owner, Library).record.Rows.Item(i).Cells(Selecting)
                    If InStr(UCase(cell.Value), UCase(Search_input.Text)) > 0 Then
                        Common_DataGrid.set_Row(CType(Owner, Library).record, i)

                        Btn_find.Text = "Next"
                        memr = i + 1 'this line will make the next search run from the next record

                        kill1 = -1
                        Exit For
                    End If
                Else
                    cell = CType(Owner, Library).record.Rows.Item(i).Cells(Selecting)
                    If UCase(cell.Value) = UCase(Search_input.Text) Then
                        Common_DataGrid.set_Row(CType(Owner, Library).record, i)
                        memr = 0
                        kill1 = -1
                        Exit For
                    End If
                End If
            Next

            If kill1 = 0 Then
                If memr = 0 Then
                    MsgBox("No items found", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("No more items found", MsgBoxStyle.Information, Pc)
                End If
                Btn_find.Text = "Find"
                memr = 0
            End If
            If memr > CType(Owner, Library).record.RowCount - 1 Then memr = 0
            If indexes = CType(Owner, Library).record.RowCount - 1 Then
                Btn_find.Text = "Find"
                memr = 0
            End If
        End If
        ' Exact mode lasts for one click only.
        bar_serarch = 0
        Search_input.Focus()

        If indexes = -1 And memr = 0 And kill1 = -1 Then
            MsgBox("No items found", MsgBoxStyle.Information, Pc)
        End If

    End Sub

    ''' <summary>
    ''' Each radio handler returns focus to the input box so that typing or a scan lands there.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Search_input.Focus()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Search_input.Focus()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Search_input.Focus()
    End Sub
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Search_input.Focus()
    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        Search_input.Focus()
    End Sub

    Private Sub Search_input_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Search_input.KeyPress
        ''Handle bar code entry
        Dim ans As Integer
        Dim Temp1 As String
        Dim Ping As Integer
        Dim kill2 As Integer

        ' Only Enter (code 13) is handled; marking it handled stops the key being processed
        ' further.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            ' Empty input runs no search.
            If Len(Search_input.Text) = 0 Then
                CommonSub.CursorFree()
                Exit Sub 'exit the module
            End If
            Temp1 = Search_input.Text

            ans = 0
            ' The first X stops the scan and ans holds its 1-based position; any non-digit before
            ' an X sends the text to an ordinary search instead.
            For i = 1 To Len(Temp1)
                If Mid(Temp1, i, 1) = "X" Then
                    ans = i
                    kill2 = -1
                    Exit For
                End If
                If Asc(Mid(Temp1, i, 1)) > 47 And Asc(Mid(Temp1, i, 1)) < 58 Then
                Else
                    'Not a barcode it is a typed text string
                    Btn_find.PerformClick()
                    Exit Sub
                End If
            Next
            ' Digits only with no X are searched as ordinary text.
            If kill2 = 0 Then
                Btn_find.PerformClick()
                Exit Sub
            End If
            ' An X in first position leaves no digits before it, so the box is cleared.
            If ans < 2 Then
                Search_input.Text = ""
                Exit Sub 'bar code has less than 2 numbers in it
            End If
            ' Val returns a Double, so the size is checked before CInt to keep the conversion from
            ' overflowing.
            If Val(Mid(Temp1, 1, ans - 1)) > Integer.MaxValue Then
                Search_input.Text = ""
                Exit Sub 'item number is just too big to be the barcode
            End If
            ' Example: "00123X" gives ans 6, Mid returns "00123", and Val gives 123, which is then
            ' searched exactly as "123" in column 0.
            Ping = CInt(Val(Mid(Temp1, 1, ans - 1)))

            ' A value of 0, as in "0X", starts no search and leaves the text in place.
            If Ping >= 1 Then
                'we have a barcode
                If kill2 = -1 Then
                    'if kill2 = -1 then anser is exact bar-code, else it is a partial bar code. due to not all characters in tens of thousands
                    bar_serarch = -1
                    ' Starting from row 0 makes the exact search cover the whole grid.
                    memr = 0
                    Search_input.Text = Trim(Str(Ping))
                    ' Checking RadioButton2 makes both grid branches use column 0.
                    RadioButton2.Checked = True

                    Btn_find.PerformClick() '<~~~~~~~~~~~~~~~~~~ Start Processing
                    ' Clearing the box readies it for the next scan and, through TextChanged,
                    ' disables Find.
                    Search_input.Text = ""
                Else
                    'not all characters in tens of thousands, do a partial search
                    Btn_find.PerformClick() '<~~~~~~~~~~~~~~~~~~ Start Processing
                End If
            End If

        End If
    End Sub

    Private Sub Search_input_TextChanged(sender As Object, e As EventArgs) Handles Search_input.TextChanged
        ' Find is enabled only while the trimmed text is non-empty.
        If Len(Trim(Search_input.Text)) > 0 Then
        Btn_find.Enabled = True
        Else
            Btn_find.Enabled = False

        End If
    End Sub
End Class

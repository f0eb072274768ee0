' Shows a dialog that lists the installed printers in a combo box and preselects the current
' default. On OK, the chosen name is written as the Device entry of the "windows" profile section,
' and WM_WININICHANGE is broadcast so running windows reread it. pass1 is set to 0 on load and to
' -1 only by Cancel.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Public Class Manual_Printer_Select
    Private Declare Function WriteProfileString Lib "kernel32" Alias "WriteProfileStringA" (ByVal lpszSection As String, ByVal lpszKeyName As String, ByVal lpszString As String) As Long
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lparam As String) As Long
    ''' <summary>
    ''' With this handle, SendMessage delivers the message to every top-level window.
    ''' </summary>
    Const HWND_BROADCAST As Long = &HFFFF&
    Const WM_WININICHANGE As Long = &H1A

    Private Sub Manual_Printer_Select_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Manual_Printer_Select_Load(sender As Object, e As EventArgs) Handles Me.Load
        pass1 = 0
        Try
            Dim x As New System.Drawing.Printing.PrintDocument
            Dim printername As String = x.PrinterSettings.PrinterName
            ' The loop reuses printername as its variable, so the name read from the PrintDocument
            ' above is overwritten; the default is read separately below.
            For Each printername In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                cboprinter.Items.Add(printername)
            Next printername
            Dim printer As New Printing.PrinterSettings
            Dim defaultprinter
            ' A new PrinterSettings refers to the default printer; if reading its name fails, the
            ' empty string matches no item, so nothing is preselected.
            Try
                defaultprinter = printer.PrinterName
            Catch ex As Exception
                defaultprinter = ""
            Finally
                printer = Nothing
            End Try

            ' Names are compared as exact text, and the first match is selected.
            For i = 0 To cboprinter.Items.Count - 1
                If cboprinter.Items.Item(i).ToString = defaultprinter Then
                    cboprinter.SelectedIndex = i
                    Exit For
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Pc)
        End Try

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        pass1 = -1
        Me.Close()
    End Sub
    Private Sub SetDefaultPrinter(ByVal PrinterName As String, ByVal DriverName As String, ByVal PrinterPort As String)
        ' The value has the form name,driver,port; Btn_Ok passes an empty driver and port, giving
        ' for example "Printer A,,".
        Dim strPrinterSetting As String = PrinterName & "," & DriverName & "," & PrinterPort

        WriteProfileString("windows", "Device", strPrinterSetting)
        SendMessage(HWND_BROADCAST, WM_WININICHANGE, 0, "windows")
    End Sub

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click
        ' Without a selection nothing is written and the form stays open.
        If cboprinter.SelectedIndex = -1 Then
            MsgBox("Please Select a new default printer first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Dim PrinterName As Object = cboprinter.Items(cboprinter.SelectedIndex)
        SetDefaultPrinter(PrinterName, "", "")
        Close()
    End Sub

    Private Sub cboprinter_DoubleClick(sender As Object, e As EventArgs) Handles cboprinter.DoubleClick
        ' A double-click goes through the same empty-selection check as OK.
        Btn_Ok.PerformClick()
    End Sub

    Private Sub cboprinter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboprinter.SelectedIndexChanged

    End Sub

    Private Sub Manual_Printer_Select_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Call CursorFree()
    End Sub
End Class

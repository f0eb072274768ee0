' Lets the user keep a list of default sign in/out times and pick one of them. D_Sort holds each
' time as a 24-hour "HH:mm" string. Time_List shows the same entries in the same order as 12-hour
' text, and it is rebuilt from D_Sort after every load, add or delete. Add and Delete set change.
' Closing the form rewrites Tbl_Sign_Default_Time and the cloud record only when change is set.
' Accept hands the chosen display text back through PassA and closes the form, which runs that
' save.
Imports System.Data.OleDb
Public Class Sign_Options_Time
    'Version 1.0.4

    'version 2.0 added sorting option

    Dim change As Integer

    Private Sub Venue_Booking_Default_Time_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Add and Delete assign True to change, which an Integer stores as -1. Load never sets
        ' change, so closing without edits leaves the table as it was.
        If change = -1 Then

            Dim x1 As String
            Dim x2 As String
            x1 = ""

            ' A first cloud record is created with x1 alone, before the table is rewritten.
            If Cloud_Active = True Then
                x1 = "39"
                Create_Cloud_People_Record(x1)
            End If


            x2 = ""
            ' The table is cleared and then refilled from every D_Sort entry, so it ends up
            ' matching D_Sort's current order. An empty list leaves the table empty.
            OpenSE("Tbl_Sign_Default_Time")
            DeleteAllRowsSE()
            For X As Integer = 0 To D_Sort.Items.Count - 1
                AddRowSE()
                RowDataSE("Time_List", D_Sort.Items(X).ToString)
                UpdateRowSE()
                If Len(x2) = 0 Then
                    x2 = "☺" & D_Sort.Items(X).ToString
                Else
                    x2 = x2 & "☺" & D_Sort.Items(X).ToString
                End If
            Next
            Try
                SaveSE()

                ' The cloud record is sent a second time with the list appended, as in
                ' "39☺09:00☺17:30". Both branches above add the ☺ before each time, so the list always
                ' starts with one. This only runs once SaveSE has succeeded.
                If Cloud_Active = True Then Create_Cloud_People_Record(x1 & x2)
            Catch ex As Exception
                Dim errInfo As String = ""
                err("Sign In/Out Time Default save", ex, errInfo, 0)
            End Try

        End If


        ' The form is disposed whether or not a save ran, because save errors are caught above.
        Me.Dispose()
    End Sub


    Private Sub Venue_Booking_Default_Time_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Venue_Booking_Default_Time_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim X1 As String
        Dim errInfo As String
        Try
            LoadHelp(Me)


            ' The Booking_Time picker starts at 9:00.
            X1 = "9:00"
            Setup_Time(Booking_Time, X1)

            OpenSV("Tbl_Sign_Default_Time")
            ' The loop includes MaxRowSV, so that value is used as the last row index and not as a
            ' count.
            For X As Integer = 0 To MaxRowSV
                D_Sort.Items.Add(ViewSV("Time_List", X))
            Next

            ' Each stored time is shown in 12-hour form, so "17:30" becomes "05:30 PM". If one
            ' entry fails to convert, the catch stops the loop and later entries are not shown.
            For X As Integer = 0 To D_Sort.Items.Count - 1
                X1 = D_Sort.Items(X)
                Dim dateValue As DateTime = Convert.ToDateTime(X1)
                Time_List.Items.Add(dateValue.ToString("hh:mm tt"))
            Next

        Catch ex As Exception
            errInfo = ""
            err("Venue Time Default Load", ex, errInfo, 0)
        End Try
    End Sub


    Private Sub Btn_Add_Click(sender As Object, e As EventArgs) Handles Btn_Add.Click
        Dim X1 As String
        Dim errInfo As String
        Try
            ' The picker value is formatted the same way as the stored strings, so a time already
            ' in the list is caught and nothing changes.
            X1 = Booking_Time.Value.ToString("HH:mm")
            For X As Integer = 0 To D_Sort.Items.Count - 1
                If D_Sort.Items(X) = X1 Then
                    MsgBox("This time has already been entered", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next


            ' The new time goes at the end of D_Sort. Time_List is then rebuilt so the two lists
            ' stay in the same order.
            D_Sort.Items.Add(Booking_Time.Value.ToString("HH:mm"))
            change = True
            Time_List.Items.Clear()

            For X As Integer = 0 To D_Sort.Items.Count - 1
                Dim dateValue As DateTime = Convert.ToDateTime(CStr(D_Sort.Items(X)))
                Time_List.Items.Add(dateValue.ToString("hh:mm tt"))
            Next

        Catch ex As Exception
            errInfo = ""
            err("Sign In/Out Time Default Add", ex, errInfo, 0)
        End Try
    End Sub

    Private Sub Time_List_DoubleClick(sender As Object, e As EventArgs) Handles Time_List.DoubleClick
        ' Double-clicking a time acts the same as pressing Accept.
        btn_Accept.PerformClick()
    End Sub


    Private Sub Time_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Time_List.SelectedIndexChanged
        'time ListBox 

        If Time_List.Items.Count > 0 Then
            If Time_List.SelectedIndex > -1 Then
                Btn_Delete.Enabled = True
                btn_Accept.Enabled = True
            End If
        End If
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim Y1 As Integer
        Dim X1 As String
        Dim errInfo As String

        Try
            If Time_List.Items.Count > 0 Then
                If Time_List.SelectedIndex > -1 Then
                    Y1 = MsgBox("Please Confirm that you wish to remove this time", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    If Y1 = MsgBoxResult.No Then Exit Sub

                    change = True

                    ' The selected display text, such as "05:30 PM", is turned back into "17:30"
                    ' to find its D_Sort entry. Only the first match is removed. Y1 is reused here
                    ' as the loop counter after holding the answer to the message box.
                    X1 = Convert.ToDateTime(CStr(Time_List.Items(Time_List.SelectedIndex))).ToString("HH:mm")

                    For Y1 = 0 To D_Sort.Items.Count - 1
                        If X1 = D_Sort.Items(Y1) Then
                            D_Sort.Items.RemoveAt(Y1)
                            Time_List.Items.Clear()
                            For X As Integer = 0 To D_Sort.Items.Count - 1
                                Dim dateValue As DateTime = Convert.ToDateTime(CStr(D_Sort.Items(X)))
                                Time_List.Items.Add(dateValue.ToString("hh:mm tt"))
                            Next
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Clearing Time_List removes the selection, so both buttons are disabled until a new
            ' item is selected.
            Btn_Delete.Enabled = False
            btn_Accept.Enabled = False
        Catch ex As Exception
            errInfo = ""
            err("Sign In/Out Time Default remove", ex, errInfo, 0)
        End Try
    End Sub


    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Accept_Click(sender As Object, e As EventArgs) Handles btn_Accept.Click
        Dim x As String
        Try
            If Time_List.SelectedIndex > -1 Then
                ' PassA gets the 12-hour display text, such as "09:00 AM", not the stored 24-hour
                ' value.
                pass1 = -1
                PassA = Time_List.Items(Time_List.SelectedIndex)
                Me.Close()
            Else
                MsgBox("Please choose a time from the default time list first", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            x = ""
            err("Sign In/Out Time Default accept", ex, x, 0)
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        ' Closing runs FormClosing, which saves only if the list was changed.
        Me.Close()
    End Sub


End Class

''' <summary>
''' Shows a wait-state form that checks the SMS account balance as soon as it appears. It copies the
''' shared PassA to PassE values into the Sms_ settings and hands them to SMS_Find_Balance. It then
''' leaves its results in shared variables: pass1 is -1 on failure or 0 on success, and pass_1,
''' pass2 and PassA hold the balance data. It raises the low-balance dialog when needed, holds the
''' form on screen for about half a second, then closes.
''' </summary>
Public Class Sms_Get_Balance

    Private Sub Sms_Get_Balance_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sms_Get_Balance_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            CursorBusy()
            Dim lngTimer As Double
            ' Timer gives seconds since midnight, so lngTimer marks a point half a second after
            ' the check began.
            lngTimer = timer()
            lngTimer += 0.5
            Application.DoEvents()

            Sms_Name = PassA
            Sms_Password = PassB
            Sms_International_Area = PassC
            Sms_Low_Amount = PassD
            Sms_Cost = PassE

            Dim NewCheck As Integer = 0
            Dim OldCheck As String = ""
            Dim NewCheck2 As Single

            ' The three locals are read afterwards as the results, and a NewCheck of -1 is treated
            ' as a failed connection.
            Call SMS_Find_Balance(NewCheck, OldCheck, NewCheck2, Sms_Name, Sms_Password, Sms_International_Area, Sms_Cost)

            If NewCheck = -1 Then
                MsgBox("A connection is unable to be established with SmsGlobal for sending messages." & Carriage_R_D & "The cause for this could be -" & Carriage_R & "1) The Internet is currently down on this computer" & Carriage_R & "2) Incorrect UserName and Password has been entered" & Carriage_R & "3) Smsglobal is currently doing maintenance on their servers and they are 'Off Line' for a short period" & Carriage_R_D & "Please wait a few minutes, exit this SMS area then renter to attempt to establish a connection again.", MsgBoxStyle.Information, Pc)
                pass1 = -1
                Close()
            Else

                pass1 = 0
                pass_1 = NewCheck2
                pass2 = NewCheck
                ' PassA now carries the balance text that Sms_Low_Amt shows in its balance label.
                PassA = OldCheck

                ' Val gives 0 for a threshold with no leading digits, so then no warning can
                ' appear.
                If NewCheck2 < Val(Sms_Low_Amount) Then
                    Sms_Low_Amt.ShowDialog()
                End If

                ' The wait ends once the half second has passed, or after midnight wraps Timer.
                ' For example, a start at 86399.8 sets lngTimer to 86400.3, and a later reading of
                ' 0.1 is below 86398.3.
                Do Until lngTimer < timer() Or timer() < lngTimer - 2
                    Application.DoEvents()
                Loop

                CursorFree()
                Close()
            End If
        Catch ex As Exception
            CursorFree()
            Error_Control.err("SMS get balance", ex, "", 0)
            ' The failure flag is set on any exception as well, so callers see the same result as
            ' a failed connection.
            pass1 = -1
            Close()
        End Try
    End Sub
    Private Sub Sms_Get_Balance_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class

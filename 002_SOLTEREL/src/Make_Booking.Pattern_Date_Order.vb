' Keeps the booking form's second pattern date range in order by swapping its start and finish
' pickers whenever the start is later.
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles
Imports Custom_Report
Imports System.Data.SqlClient  'for the database
Imports System.Net.Mail
Imports TXTextControl.WebForms

Partial Public Class Make_Booking
    Inherits System.Windows.Forms.Form

    Public WithEvents Exclusion_Dates As System.Windows.Forms.DataGridView

    Sub Fix_Pattern2_Date_Order()
        ' Equal dates are left alone; a start of the 10th and a finish of the 3rd become the 3rd
        ' and the 10th.
        If (Pattern2_Start.Value > Pattern2_Finish.Value) Then
            Dim xx As DateTime
            ' Holds the original start, which the next line overwrites.
            xx = Pattern2_Start.Value
            Pattern2_Start.Value = Pattern2_Finish.Value
            Pattern2_Finish.Value = xx
        End If
    End Sub
End Class

' Declares a Windows Forms form class holding an image list, per-instance setting and state
' fields, and a Dispose override. Dispose releases the component container only on an explicit
' dispose, then always passes to the base form's cleanup.
Imports TXTextControl
Imports MailBee.Mime
Imports MailBee.Pop3Mail
Imports MailBee.SmtpMail
Imports System.Data.SqlClient
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class C_Flexible_Sms_Control
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents ImageList1 As System.Windows.Forms.ImageList

    Dim text_tab_loaded As Integer
    Dim sorting_list_manually As Integer
    Dim family_group As Integer
    Dim saved_name As String
    Dim by_pass_reset As Integer
    Dim loaded_record As Integer
    ''' <summary>
    ''' These settings are kept as strings, so any numeric use of them needs parsing first.
    ''' </summary>
    Dim Sms_Option As String
    Dim Sms_Name As String
    Dim Sms_Password As String
    Dim Sms_Return_Mobile As String
    Dim Sms_International_Area As String
    Dim Sms_Cost As String
    Dim Sms_First_Digits As String
    Dim Sms_Local_Area As String
    Dim Sms_Low_Amount As String
    Dim Sms_Daylight_Saving As Integer
    Dim Auto_Start_Send As Integer
    ''' <summary>
    ''' With no As clause, this field is typed Object.
    ''' </summary>
    Dim trackingForm
    Dim mem_family_group As Integer
    Dim mem_sms_mode As Integer

    ' Schedule time
    Dim Schedule_Time As String

    Dim Original_caption As String

    Dim tracking_tag_total As Integer


    Dim Sms_Credit_Available As Single
    Dim timer_count As Integer
    Dim exit_program As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are touched only when disposing is True; a False call comes from
            ' finalization, where managed objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block runs base cleanup even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

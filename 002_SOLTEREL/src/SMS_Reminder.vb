' Declares the designer half of the SMS_Reminder form: a Dispose override that releases the
' designer's component container before the base form, plus private form-level fields of string,
' integer, single and integer-array types that keep their values for the life of each form
' instance.
Imports System
Imports System.IO.Path
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports System.Collections.Generic
Imports System.Net.Sockets
Imports System.Xml.XPath
Imports System.Drawing.Color
Imports System.Drawing.SystemColors
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic.CallType
Imports PC_SpeedMeter
Imports TXTextControl
Imports TXTextControl.DocumentServer.Spell
Imports TXTextControl.DocumentServer
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SMS_Reminder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose call; when disposing is
            ' False no managed objects may be touched, and components stays Nothing if the
            ' designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally means the base form is disposed even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Class-level Dim fields are Private and start at 0 or Nothing until assigned.
    ''' </summary>
    Dim text_tab_loaded As Integer
    Dim family_group As Integer
    Dim saved_name As String
    Dim by_pass_reset As Integer
    Dim loaded_record As Integer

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
    Dim mem_family_group As Integer
    Dim mem_sms_mode As Integer
    Dim Schedule_Time As String
    Dim Original_caption As String
    Dim tracking_tag_total As Integer
    Dim Sms_Credit_Available As Single
    Dim timer_count As Integer
    Dim exit_program As Integer
    Dim project_id As String
    Dim Duty_build As String
    Dim Grid_view As Integer
    ''' <summary>
    ''' The array stays Nothing until it is ReDim'd, so indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim People_memory() As Integer
    Dim pos_tagged_memory As Integer
    Dim Roster_memory_change As Integer
    Dim memory_active As Integer
End Class

' Declares the designer half of a Windows Forms form: the components container that Dispose
' releases, and the buttons, tool strip buttons, panel, labels and checked list boxes that make up
' the form. It also holds private integer and string fields for form state. Because the controls
' are declared WithEvents, any Handles clause in the class binds to their events automatically.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.ComponentModel.Design

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Format_Filters
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws, so the
        ' form's own window resources are still released.
        Try
            ' disposing is False when called from the finalizer, where managed objects must not be
            ' touched; components stays Nothing if no container-owned component was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field moves every Handles subscription from the old
    ''' control to the new one.
    ''' </summary>
    Friend WithEvents Filter_Help1 As Button
    Friend WithEvents Filter_Help2 As Button
    Friend WithEvents Filter_Help4 As Button
    Friend WithEvents Filter_Help3 As Button
    Friend WithEvents Or_Plus_Remove As Button
    Friend WithEvents Or_Minus_Remove As Button
    Friend WithEvents And_Minus_Remove As Button
    Friend WithEvents And_Plus_Remove As Button
    Friend WithEvents Basic_mode As ToolStripButton
    Friend WithEvents Advance_Mode As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents Basic_platform As Panel
    Friend WithEvents Basic_Label_4 As Label
    ''' <summary>
    ''' Each CheckedListBox keeps a checked state per item, read through CheckedItems or
    ''' GetItemChecked.
    ''' </summary>
    Friend WithEvents Basic_Potential As CheckedListBox
    Friend WithEvents Basic_Label_3 As Label
    Friend WithEvents Basic_Status As CheckedListBox
    Friend WithEvents Basic_Label_1 As Label
    Friend WithEvents Basic_Group As CheckedListBox
    Friend WithEvents Basic_Label_2 As Label
    Friend WithEvents Basic_Active As CheckedListBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Basic_Label_6 As Label
    Friend WithEvents Basic_Occupation As CheckedListBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Basic_Family_Group As CheckedListBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Basic_SMS As CheckedListBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Basic_Email As CheckedListBox
    Friend WithEvents btn_Ok As Button
    Friend WithEvents Basic_Label_8 As Label
    Friend WithEvents Basic_Label_5 As Label
    Friend WithEvents Basic_Label_7 As Label

    ''' <summary>
    ''' Dim at class level makes these fields Private; the Integer fields start at zero and the
    ''' String fields start as Nothing.
    ''' </summary>
    Dim current_tab As Integer
    Dim Form_Loaded As Integer
    Dim Loading As Integer
    Dim sec As String
    Dim Current_loaded_filter_name As String
    Dim Current_loaded_filter_ID As Integer
    Dim loading_saved_filter As Integer
    Dim load_startup_list As Integer
    Dim Basic_Mode_operation As Integer

End Class

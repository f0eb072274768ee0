' Designer-side half of a Windows Forms form, declaring its component container and its WithEvents
' controls: one check box, one list box, one button, one panel and many labels. Dispose releases
' the container only when disposing is True, then always hands off to the base Form, even if
' releasing the container throws. Because every control is declared WithEvents, a Handles clause
' in this class can bind to its events. The trailing private Integer fields hold per-instance form
' state, and each starts at zero when the form is constructed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Report_Section_Sub_Reports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when components.Dispose raises an
        ' exception, so the form's own cleanup is never skipped.
        Try
            ' When disposing is False, managed objects such as the container are not touched here;
            ' the Nothing check covers a container that was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on so that Form can release its window handle and
            ' child controls after the container has been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents If_Data_Exists As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Label numbers are not contiguous: Sub1 to Sub3, Sub31 to Sub35 and Sub61 to Sub80 are not
    ''' declared. Code that forms a name such as "Sub" &amp; n must not assume every number exists.
    ''' The lower-case names refer to the same identifiers regardless of case, because Visual Basic
    ''' ignores case.
    ''' </summary>
    Friend WithEvents Sub4 As System.Windows.Forms.Label
    Friend WithEvents Sub25 As System.Windows.Forms.Label
    Friend WithEvents Sub24 As System.Windows.Forms.Label
    Friend WithEvents Sub23 As System.Windows.Forms.Label
    Friend WithEvents Sub22 As System.Windows.Forms.Label
    Friend WithEvents Sub21 As System.Windows.Forms.Label
    Friend WithEvents Sub20 As System.Windows.Forms.Label
    Friend WithEvents Sub19 As System.Windows.Forms.Label
    Friend WithEvents Sub18 As System.Windows.Forms.Label
    Friend WithEvents Sub17 As System.Windows.Forms.Label
    Friend WithEvents Sub16 As System.Windows.Forms.Label
    Friend WithEvents Sub15 As System.Windows.Forms.Label
    Friend WithEvents Sub14 As System.Windows.Forms.Label
    Friend WithEvents Sub13 As System.Windows.Forms.Label
    Friend WithEvents Sub12 As System.Windows.Forms.Label
    Friend WithEvents Sub11 As System.Windows.Forms.Label
    Friend WithEvents Sub10 As System.Windows.Forms.Label
    Friend WithEvents Sub9 As System.Windows.Forms.Label
    Friend WithEvents Sub8 As System.Windows.Forms.Label
    Friend WithEvents Sub7 As System.Windows.Forms.Label
    Friend WithEvents Sub6 As System.Windows.Forms.Label
    Friend WithEvents Sub5 As System.Windows.Forms.Label
    Friend WithEvents Sub55 As System.Windows.Forms.Label
    Friend WithEvents Sub54 As System.Windows.Forms.Label
    Friend WithEvents Sub53 As System.Windows.Forms.Label
    Friend WithEvents Sub52 As System.Windows.Forms.Label
    Friend WithEvents Sub51 As System.Windows.Forms.Label
    Friend WithEvents Sub50 As System.Windows.Forms.Label
    Friend WithEvents Sub49 As System.Windows.Forms.Label
    Friend WithEvents Sub48 As System.Windows.Forms.Label
    Friend WithEvents Sub47 As System.Windows.Forms.Label
    Friend WithEvents Sub46 As System.Windows.Forms.Label
    Friend WithEvents Sub45 As System.Windows.Forms.Label
    Friend WithEvents Sub44 As System.Windows.Forms.Label
    Friend WithEvents Sub43 As System.Windows.Forms.Label
    Friend WithEvents Sub42 As System.Windows.Forms.Label
    Friend WithEvents Sub41 As System.Windows.Forms.Label
    Friend WithEvents Sub40 As System.Windows.Forms.Label
    Friend WithEvents Sub39 As System.Windows.Forms.Label
    Friend WithEvents Sub38 As System.Windows.Forms.Label
    Friend WithEvents Sub37 As System.Windows.Forms.Label
    Friend WithEvents Sub36 As System.Windows.Forms.Label
    Friend WithEvents sub81 As System.Windows.Forms.Label
    Friend WithEvents Available_subs As System.Windows.Forms.ListBox
    Friend WithEvents Refresh_button As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Sub30 As System.Windows.Forms.Label
    Friend WithEvents Sub29 As System.Windows.Forms.Label
    Friend WithEvents Sub28 As System.Windows.Forms.Label
    Friend WithEvents Sub27 As System.Windows.Forms.Label
    Friend WithEvents Sub26 As System.Windows.Forms.Label
    Friend WithEvents sub60 As System.Windows.Forms.Label
    Friend WithEvents sub59 As System.Windows.Forms.Label
    Friend WithEvents sub58 As System.Windows.Forms.Label
    Friend WithEvents sub57 As System.Windows.Forms.Label
    Friend WithEvents sub56 As System.Windows.Forms.Label

    ''' <summary>
    ''' As an instance Integer, this reads 0 on every new form until it is assigned.
    ''' </summary>
    Private Report_Mode As Integer

    ''' <summary>
    ''' Each of these fields is private, per instance and not Shared, so two open copies of the form
    ''' never see each other's values.
    ''' </summary>
    Private loaded As Integer
    Private page_move_active As Integer
    Private Xmouse_memory_position As Integer
    Private Ymouse_memory_position As Integer
    Private page_moving As Integer

    ''' <summary>
    ''' These four position fields also default to 0, so any comparison against them before they are
    ''' set compares against zero.
    ''' </summary>
    Private vline_start_pos As Integer
    Private Hline_start_pos As Integer
    Private frame_start_pos As Integer
    Private label_start_pos As Integer
    Private loading_first_time As Integer
    Private Reloading_selected_item As Integer

End Class

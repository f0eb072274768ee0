' Designer-generated half of a Windows Forms window that declares its controls and a few integer
' state fields, and disposes of its component container. Dispose releases the container only when
' called with disposing True, then hands off to the base Form in every case. The controls are a
' coordinate label, a work-area panel and many numbered labels, all public and WithEvents. The
' integer fields are private and start at zero.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Report_Sub_Reports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's own cleanup is never skipped.
        Try
            ' Disposing is False when the call comes from the finalizer, where other managed
            ' objects must not be touched. The container may also be Nothing when no designer
            ' component needed one, so both tests are required.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form call releases the window handle and disposes the child controls,
            ' including every label and the panel declared below.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public and WithEvents, so other code can set the label's text directly and event handlers in
    ''' this class can bind to it with Handles clauses.
    ''' </summary>
    Public WithEvents Co_ordinate_label As System.Windows.Forms.Label
    ''' <summary>
    ''' The panel is declared separately from the labels; which controls sit inside it is set where
    ''' the designer builds the form, not here.
    ''' </summary>
    Public WithEvents Work_Area As System.Windows.Forms.Panel
    ''' <summary>
    ''' The numbered labels are not declared in numeric order and their names mix lower and upper
    ''' case. Visual Basic ignores case in identifiers, so adding a field such as Sub60 would clash
    ''' with sub60.
    ''' </summary>
    Public WithEvents sub60 As System.Windows.Forms.Label
    Public WithEvents sub59 As System.Windows.Forms.Label
    Public WithEvents sub58 As System.Windows.Forms.Label
    Public WithEvents sub57 As System.Windows.Forms.Label
    Public WithEvents sub56 As System.Windows.Forms.Label
    Public WithEvents Sub30 As System.Windows.Forms.Label
    Public WithEvents Sub29 As System.Windows.Forms.Label
    Public WithEvents Sub28 As System.Windows.Forms.Label
    Public WithEvents Sub27 As System.Windows.Forms.Label
    Public WithEvents Sub26 As System.Windows.Forms.Label
    Public WithEvents sub81 As System.Windows.Forms.Label
    Public WithEvents Sub55 As System.Windows.Forms.Label
    Public WithEvents Sub54 As System.Windows.Forms.Label
    Public WithEvents Sub53 As System.Windows.Forms.Label
    Public WithEvents Sub52 As System.Windows.Forms.Label
    Public WithEvents Sub51 As System.Windows.Forms.Label
    Public WithEvents Sub50 As System.Windows.Forms.Label
    Public WithEvents Sub49 As System.Windows.Forms.Label
    Public WithEvents Sub48 As System.Windows.Forms.Label
    Public WithEvents Sub47 As System.Windows.Forms.Label
    Public WithEvents Sub46 As System.Windows.Forms.Label
    Public WithEvents Sub45 As System.Windows.Forms.Label
    Public WithEvents Sub44 As System.Windows.Forms.Label
    Public WithEvents Sub43 As System.Windows.Forms.Label
    Public WithEvents Sub42 As System.Windows.Forms.Label
    Public WithEvents Sub41 As System.Windows.Forms.Label
    Public WithEvents Sub40 As System.Windows.Forms.Label
    Public WithEvents Sub39 As System.Windows.Forms.Label
    Public WithEvents Sub38 As System.Windows.Forms.Label
    Public WithEvents Sub37 As System.Windows.Forms.Label
    Public WithEvents Sub36 As System.Windows.Forms.Label
    Public WithEvents Sub25 As System.Windows.Forms.Label
    Public WithEvents Sub24 As System.Windows.Forms.Label
    Public WithEvents Sub23 As System.Windows.Forms.Label
    Public WithEvents Sub22 As System.Windows.Forms.Label
    Public WithEvents Sub21 As System.Windows.Forms.Label
    Public WithEvents Sub20 As System.Windows.Forms.Label
    Public WithEvents Sub19 As System.Windows.Forms.Label
    Public WithEvents Sub18 As System.Windows.Forms.Label
    Public WithEvents Sub17 As System.Windows.Forms.Label
    Public WithEvents Sub16 As System.Windows.Forms.Label
    Public WithEvents Sub15 As System.Windows.Forms.Label
    Public WithEvents Sub14 As System.Windows.Forms.Label
    Public WithEvents Sub13 As System.Windows.Forms.Label
    Public WithEvents Sub12 As System.Windows.Forms.Label
    Public WithEvents Sub11 As System.Windows.Forms.Label
    Public WithEvents Sub10 As System.Windows.Forms.Label
    Public WithEvents Sub9 As System.Windows.Forms.Label
    Public WithEvents Sub8 As System.Windows.Forms.Label
    Public WithEvents Sub7 As System.Windows.Forms.Label
    Public WithEvents Sub6 As System.Windows.Forms.Label
    Public WithEvents Sub5 As System.Windows.Forms.Label
    Public WithEvents Sub4 As System.Windows.Forms.Label
    Public WithEvents Sub3 As System.Windows.Forms.Label
    Public WithEvents Sub2 As System.Windows.Forms.Label
    Public WithEvents sub65 As System.Windows.Forms.Label
    Public WithEvents sub63 As System.Windows.Forms.Label
    Public WithEvents sub64 As System.Windows.Forms.Label
    ''' <summary>
    ''' These two snap labels sit apart from the numbered series, so code that walks the numbered
    ''' names will not include them.
    ''' </summary>
    Public WithEvents snap_live_H As System.Windows.Forms.Label
    Public WithEvents snap_live_V As System.Windows.Forms.Label
    Public WithEvents sub62 As System.Windows.Forms.Label
    Public WithEvents Sub35 As System.Windows.Forms.Label
    Public WithEvents Sub34 As System.Windows.Forms.Label
    Public WithEvents Sub33 As System.Windows.Forms.Label
    Public WithEvents Sub32 As System.Windows.Forms.Label
    Public WithEvents Sub31 As System.Windows.Forms.Label
    Public WithEvents sub61 As System.Windows.Forms.Label
    Public WithEvents sub80 As System.Windows.Forms.Label
    Public WithEvents sub79 As System.Windows.Forms.Label
    Public WithEvents sub78 As System.Windows.Forms.Label
    Public WithEvents sub77 As System.Windows.Forms.Label
    Public WithEvents sub76 As System.Windows.Forms.Label
    Public WithEvents sub75 As System.Windows.Forms.Label
    Public WithEvents sub74 As System.Windows.Forms.Label
    Public WithEvents sub73 As System.Windows.Forms.Label
    Public WithEvents sub72 As System.Windows.Forms.Label
    Public WithEvents sub70 As System.Windows.Forms.Label
    Public WithEvents sub69 As System.Windows.Forms.Label
    Public WithEvents sub68 As System.Windows.Forms.Label
    Public WithEvents sub67 As System.Windows.Forms.Label
    Public WithEvents sub71 As System.Windows.Forms.Label
    Public WithEvents Sub1 As System.Windows.Forms.Label
    Public WithEvents sub66 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this field Private, but it is shared across every partial file of
    ''' the class. As an Integer it reads 0 until something assigns it.
    ''' </summary>
    Dim Report_Mode As Integer

    ''' <summary>
    ''' All fields from here down are private Integers starting at 0. Any code that treats 0 as "not
    ''' yet set" depends on that default.
    ''' </summary>
    Dim loaded As Integer
    Dim page_move_active As Integer
    ''' <summary>
    ''' The X and Y values are kept as two separate whole-number fields, so each must be updated on
    ''' its own to keep them consistent.
    ''' </summary>
    Dim Xmouse_memory_position As Integer
    Dim Ymouse_memory_position As Integer
    Dim page_moving As Integer
    ''' <summary>
    ''' The four start-position fields are independent integers. Nothing in this part of the class
    ''' ties their values to one another or to the controls above.
    ''' </summary>
    Dim vline_start_pos As Integer
    Dim Hline_start_pos As Integer
    Dim frame_start_pos As Integer
    Dim label_start_pos As Integer

End Class

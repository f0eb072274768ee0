' Declares the controls and state fields of a Windows Forms dialog. Most controls come in ten
' matching groups, each with a CheckedListBox, a tag button, an untag button and a
' suppress/suppress-not pair of RadioButtons. A few standalone check boxes, panels and
' column-order radio buttons follow, then Integer fields that act as flags. WithEvents lets any
' method with a Handles clause on one of these fields receive that control's events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Format_Page
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' in_group is a CheckedListBox declared without the tag, untag and suppress controls that
    ''' every group from status through fm_date has.
    ''' </summary>
    Friend WithEvents in_group As CheckedListBox
    Friend WithEvents status_tag As Button
    Friend WithEvents status_untag As Button
    ''' <summary>
    ''' Visual Basic names ignore case, so Status_suppress_not and status_suppress differ only by
    ''' their text, while a new field named status would clash with the existing Status list.
    ''' </summary>
    Friend WithEvents Status_suppress_not As RadioButton
    Friend WithEvents status_suppress As RadioButton
    Friend WithEvents Status As CheckedListBox
    Friend WithEvents ministry_tag As Button
    Friend WithEvents ministry_untag As Button
    Friend WithEvents ministry_suppress_Not As RadioButton
    Friend WithEvents ministry_suppress As RadioButton
    Friend WithEvents Ministry As CheckedListBox
    Friend WithEvents medical_tag As Button
    Friend WithEvents medical_untag As Button
    Friend WithEvents medical_suppress_not As RadioButton
    Friend WithEvents medical_suppress As RadioButton
    Friend WithEvents medical As CheckedListBox
    Friend WithEvents Relationship_tag As Button
    Friend WithEvents Relationship_untag As Button
    Friend WithEvents Relationship_suppress_not As RadioButton
    Friend WithEvents Relationship_suppress As RadioButton
    Friend WithEvents Relationship As CheckedListBox
    Friend WithEvents in_date_tag As Button
    Friend WithEvents in_date_untag As Button
    Friend WithEvents in_date_suppress_not As RadioButton
    Friend WithEvents in_date_suppress As RadioButton
    Friend WithEvents in_date As CheckedListBox
    Friend WithEvents flexi_tag As Button
    Friend WithEvents flexi_untag As Button
    Friend WithEvents Flexi_suppress_not As RadioButton
    Friend WithEvents Flexi_suppress As RadioButton
    Friend WithEvents Flexi As CheckedListBox
    Friend WithEvents sms_list_tag As Button
    Friend WithEvents sms_list_untag As Button
    Friend WithEvents sms_suppress_not As RadioButton
    Friend WithEvents sms_suppress As RadioButton
    Friend WithEvents Sms_list As CheckedListBox
    Friend WithEvents email_tag As Button
    Friend WithEvents email_untag As Button
    Friend WithEvents Email_suppress_not As RadioButton
    Friend WithEvents Email_suppress As RadioButton
    Friend WithEvents Email_List As CheckedListBox
    Friend WithEvents fm_group_tag As Button
    Friend WithEvents fm_group_untag As Button
    Friend WithEvents Fm_group_suppress_not As RadioButton
    Friend WithEvents Fm_group_suppress As RadioButton
    Friend WithEvents fm_Group As CheckedListBox
    Friend WithEvents fm_date_tag As Button
    Friend WithEvents fm_date_untag As Button
    Friend WithEvents fm_date_suppress_not As RadioButton
    Friend WithEvents fm_date_suppress As RadioButton
    Friend WithEvents fm_date As CheckedListBox
    ''' <summary>
    ''' Label19 sits beside check boxes and panels that belong to no tag/suppress group.
    ''' </summary>
    Friend WithEvents Label19 As Label
    ''' <summary>
    ''' Unlike the RadioButton pairs, each CheckBox here keeps its own checked state, so any
    ''' combination of them can be on at once.
    ''' </summary>
    Friend WithEvents Child_year_birth As CheckBox
    Friend WithEvents Add_Space As CheckBox
    Friend WithEvents Misc_background As Panel
    Friend WithEvents Misc_Panel2 As Panel
    Friend WithEvents s_p_Surname As CheckBox
    Friend WithEvents s_p_Preferred_Name As CheckBox
    ''' <summary>
    ''' Across_Columns and Down_Columns exclude each other only while they share a parent container.
    ''' </summary>
    Friend WithEvents Across_Columns As RadioButton
    Friend WithEvents Down_Columns As RadioButton

    ''' <summary>
    ''' Class-level Dim fields are Private, and as Integers they start at 0 for every new
    ''' Format_Page instance. When one is tested directly in an If, any nonzero value counts as
    ''' True, not only 1.
    ''' </summary>
    Dim current_tab As Integer
    ''' <summary>
    ''' suppress_current_tab is stored apart from current_tab, so changing one leaves the other
    ''' unchanged.
    ''' </summary>
    Dim suppress_current_tab As Integer
    ''' <summary>
    ''' Form_Loaded, loading and loaded are three distinct fields. Setting one never changes the
    ''' others.
    ''' </summary>
    Dim Form_Loaded As Integer
    ''' <summary>
    ''' Title_change, logo_change, vision_change and watermark_activated are Integers, not Booleans,
    ''' so they can hold counts or codes beyond 0 and 1.
    ''' </summary>
    Dim Title_change As Integer
    Dim loading As Integer
    Dim logo_change As Integer
    Dim watermark_activated As Integer
    Dim vision_change As Integer
    Dim ignore_message As Integer
    Dim loaded As Integer

End Class

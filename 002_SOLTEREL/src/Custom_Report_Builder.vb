' Holds the state of a section report: five Integer settings, residential and postal address
' parts, family contact strings, a personal-details object, a loosely typed subreport, and one
' private field for each kind of section subreport. Only fields are declared here, so any order of
' assignment comes from the code that fills them.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Data
Imports GrapeCity.ActiveReports.Printing
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Document.Drawing
Imports GrapeCity.ActiveReports.Toc

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport

    Dim alpha_Memory As Integer
    Dim Title_memory As Integer
    Dim Break_After_Record_memory As Integer
    Dim Break_After_Alpha_memory As Integer
    Dim format_Family_mode_Memory As Integer
    ''' <summary>
    ''' Each name on this line is a String, because in a VB Dim list the trailing As String applies
    ''' to every name before it; the same holds for the next two lines.
    ''' </summary>
    Dim Res_address1, Res_address2, Res_suburb, Res_postcode, Res_State, Res_Country, Res_Map, Res_Ref As String
    Dim post_address1, post_address2, post_suburb, post_postcode, post_State, post_Country As String
    Dim Family_Phone, Family_email, Family_mobile, Family_Fax As String
    Dim Personal_Address_in_one_object As Custom_Personal_Details1
    ''' <summary>
    ''' Typed as the base SectionReport, so it can hold any section report.
    ''' </summary>
    Dim FloatingSubReport As SectionReport

    ''' <summary>
    ''' Each field is typed to its own section class, so none of them can hold another section's
    ''' report.
    ''' </summary>
    Private Section_Sub_Personal As Section_Personal_Details
    Private Section_Sub_Status As Section_Status
    Private Section_Sub_In_Group As Section_In_Group
    Private Section_Sub_Ministry As Section_Ministry
    Private Section_Sub_Medical As Section_Medical
    Private Section_Sub_Relationship As Section_Relationship
    Private Section_Sub_In_Date As Section_In_Date
    Private Section_Sub_Flexi As Section_Flexi
    Private Section_Sub_Sms As Section_Sms
    Private Section_Sub_Email As Section_Email
    Private Section_Sub_Family_Contacts As Section_Family_Contacts
    Private Section_Sub_Family_Groups As Section_Family_Groups
    Private Section_Sub_Family_Events As Section_Family_Events
    Private Section_Sub_Family_Dates As Section_Family_Dates
    Private Section_Sub_Family_Visitation As Section_Family_Visitation
    Private Section_Sub_Family_Memo As Section_Family_Memo
    Private Section_Sub_Family_Notes As Section_Family_Notebook
End Class

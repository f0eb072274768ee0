''' <summary>
''' Asset tag labels (1416): the assets ticked in the label choice (Datagridview_Global) that the label
''' pre-flight's filters leave, a label each with the asset's name, tag and serial, laid out by the saved
''' address label format the pre-flight picked (label_Tag_id in Tbl_Label_data: labels across, label height
''' and width, gaps and page margins, in millimetres), starting after pass2 blank labels as the mailing
''' labels do.
''' </summary>
Public Class Asset_Labell
    Inherits Assets_full_Report

    Private blanks As Integer

    Public Sub New()
        MyBase.New()
        Ticked_Only = True
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        ReportHeader1.Visible = False
        PageFooter1.Visible = False
        OpenGSV2("SELECT * FROM [Tbl_Label_data] Where [ID] =" & label_Tag_id & ";")
        If MaxrowsGSV2 < 0 Then Exit Sub
        Dim mm = Function(column As String) CSng(MMToInches(Get_Decimal_Value(ViewGSV2(column, 0))))
        Detail1.ColumnCount = Math.Max(1, CInt(ViewGSV2("Label_amount", 0)))
        Detail1.ColumnSpacing = mm("Gap_Across")
        Detail1.Height = mm("Height") + mm("Gap_down")
        PageSettings.Margins.Top = mm("Page_Top")
        PageSettings.Margins.Left = mm("Page_Left")
        For Each box In {surname, Details}
            box.Left = mm("Left_Margin")
            box.Width = Math.Max(0.5!, mm("width") - mm("Left_Margin"))
        Next
        surname.Top = mm("Top_Margin")
        Details.Top = surname.Top + surname.Height
        Alpha_Label.Visible = False
        Adult_name.Visible = False
        children_Name.Visible = False
    End Sub

    Protected Overrides Function Next_Row() As Boolean
        If blanks < pass2 Then
            blanks += 1
            surname.Text = ""
            Details.Text = ""
            Return True
        End If
        Do
            pos += 1
            If pos > MaxRowSV Then Return False
        Loop Until Passes(pos)
        surname.Text = Asset_Total_Sort(ViewSV("Quanity", pos), ViewSV("asset", pos))
        Dim lines As New List(Of String)
        If Len(ViewSV("Asset_Tag", pos)) > 0 Then lines.Add("Tag: " & ViewSV("Asset_Tag", pos))
        If Len(ViewSV("Serial", pos)) > 0 Then lines.Add("Serial #: " & ViewSV("Serial", pos))
        Details.Text = String.Join(vbCrLf, lines)
        Return True
    End Function
End Class

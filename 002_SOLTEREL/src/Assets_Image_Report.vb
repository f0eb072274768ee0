''' <summary>
''' Asset images (1418): the assets the pre-flight's filters leave, each with its name, category, status and
''' location and its image (Assets_full_Report's rows with those fields and the image always shown).
''' </summary>
Public Class Assets_Image_Report
    Inherits Assets_full_Report

    Protected Overrides Function Next_Row() As Boolean
        Do
            pos += 1
            If pos > MaxRowSV Then Return False
        Loop Until Passes(pos)
        surname.Text = Asset_Total_Sort(ViewSV("Quanity", pos), ViewSV("asset", pos))
        Adult_name.Text = ""
        children_Name.Text = ""
        Details.Text = String.Join(vbCrLf, Asset_Fields(pos, True))
        Show_Image(True)
        Return True
    End Function
End Class

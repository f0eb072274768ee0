''' <summary>
''' Report helpers that release the shared logo and portrait images and convert centimetres to
''' inches.
''' </summary>
Module Common_Reports
    Public Sub Close_Logo_Images()
        If Throw_Exceptions = True Then
            Exit Sub
        End If
        ' Errors are skipped, so each remaining image is still closed when an earlier one is
        ' Nothing or fails.
        On Error Resume Next
        Logo_image1.Close() : Logo_image1.Dispose()
        Logo_image2.Close() : Logo_image2.Dispose()
        Logo_image3.Close() : Logo_image3.Dispose()
        Report_Portrait_Image.Close() : Report_Portrait_Image.Dispose()

    End Sub

    ''' <summary>Centimetres to the inches that report positions take.</summary>
    Public Function CmToInch(ByVal cm As Single) As Single
        Return cm / 2.54!
    End Function
End Module

' Shared helpers for the asset screens: formatting a quantity with an asset name, stamping a
' family record or returning a cloud time stamp depending on cloud mode, disposing the preloaded
' asset report windows, and loading an image file into a PictureBox scaled down to fit.
Imports System.IO
Imports SOLTEREL.X_Table_Arrays

Module Asset_Common

    ''' <summary>
    ''' Quantity 3 with Chair gives 3 X Chair; a quantity of 1 or less returns the name alone.
    ''' </summary>
    Function Asset_Total_Sort(qnt As Integer, ass As String) As String
        If qnt > 1 Then
            Asset_Total_Sort = qnt & " X " & ass
        Else
            Asset_Total_Sort = ass
        End If
    End Function

    Function Cloud_Asset_Date_TimeStamp(mode As Integer) As String
        ' this deals with adding the current time stamp to a family record if it is updated
        Try
            ' Without cloud mode, Now is written into the Time_Stamp field (mode 1 through
            ' RowDataSE, otherwise EditSE at index 0) and an empty string is returned. With cloud
            ' mode, the record is left alone and the cloud stamp is returned.
            If Cloud_Active = 0 Then
                If mode = 1 Then
                    DB_Family_Edit_Single.RowDataSE("Time_Stamp", Now)
                Else
                    DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Now)
                End If
            Else
                Return Get_Cloud_Other_Date_Stamp(Now())
            End If
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
        Return ""
    End Function

    Public Sub Reset_Preload_windows()
        ' Resume Next lets the remaining Dispose calls run even if an earlier one throws.
        On Error Resume Next
        Asset_PreFlight_Value_Report.Dispose()
        Asset_PreFlight_Compliance_Report.Dispose()
        Asset_PreFlight_StockTake.Dispose()
        Asset_PreFlight_Full_Report.Dispose()
        Asset_PreFlight_Column_Report.Dispose()
        Asset_PreFlight_Standard_Report.Dispose()
        Asset_Load.Dispose()
        Asset_StockTake_Load.Dispose()
        Asset_PreFlight_Label_Choice.Dispose()
        Asset_PreFlight_Labels_Report.Dispose()
    End Sub

    Public Sub load_Asset_Image(ByVal PictureBox1 As PictureBox, ByVal fl As String)
        Dim fs As FileStream = Nothing
        Try
            fs = New System.IO.FileStream(fl, FileMode.Open, FileAccess.Read)
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal
            Dim Height As Integer = PictureBox1.Height
            Dim Width As Integer = PictureBox1.Width
            Dim imgh As Integer
            Dim imgw As Integer
            Dim img As Image = Image.FromStream(fs)
            imgh = img.Height ' Actual Height
            imgw = img.Width ' Actual Width

            ' The multiplier only ever shrinks the image. For an 800x600 image in a 200x300 box,
            ' height gives 0.5; 800 x 0.5 = 400 is still wider than 200, so width gives 0.25 and
            ' the result is 200x150.
            Dim multiplier As Single = 1
            If imgh > Height Then
                multiplier = Height / imgh
            End If
            If imgw * multiplier > Width Then
                multiplier = Width / imgw
            End If

            ' Only the resized copy stays in the box, so the original and the intermediate bitmap
            ' can be disposed; Finally closes the stream on success or failure.
            PictureBox1.Image = img
            Dim Bmp As New Bitmap(PictureBox1.Image)
            Dim Result As New Bitmap(CType(Bmp.Width * multiplier, Integer), CType(Bmp.Height * multiplier, Integer))

            Dim Graphic As Graphics = Graphics.FromImage(Result)
            Graphic.DrawImage(Bmp, 0, 0, Result.Width + 1, Result.Height + 1)
            PictureBox1.Image = Result
            Graphic.Dispose()
            Bmp.Dispose()
            img.Dispose()

            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        Catch ex As Exception
            err("Asset load preview", ex, "", 0)
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
End Module

' Guards and helpers used before updates, reports and edits, plus small text and unit-conversion
' utilities. The guard functions share one convention: they show an information message and return
' -1 when the action must not go ahead, and return 0 when it may. Test_If_You_Can_Run_Update
' relies on ProcessesRunning to count instances of each name in Process1. Left1, Right1 and Mid1
' return the whole string instead of throwing when asked for more characters than exist, and
' find_Version builds on Mid1.
Imports System.Drawing.Printing
Imports System.IO
Imports SOLTEREL.Startup_Shutdown
Module CommonFunction
    ''' <summary>
    ''' Checks slots 0 to 11 of Process1 and stops at the first one whose ProcessesRunning count is
    ''' exactly 1, so at most one message is shown. A result of -1 means the update must wait; 0
    ''' means none of the checked processes was found.
    ''' </summary>
    Public Function Test_If_You_Can_Run_Update() As Integer
        Dim Proc_number As Integer
        Dim package_number As Integer = 0
        Dim found As Integer = -1

        For Proc_number = 0 To 11
            ' The slot equal to package_number (0) is skipped, so checking starts at slot 1.
            If Proc_number <> package_number AndAlso ProcessesRunning(Process1(Proc_number)) = 1 Then
                found = Proc_number
                Exit For
            End If
        Next

        If found > -1 Then
            Select Case found
                Case 0
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Program is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)
                Case 1
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Communicator is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 2
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Directory is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 3
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Personal SMS is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 4
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care External Backup is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)
                Case 5
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care External Restore is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 6
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Conversion is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 7
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Doctor is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 8
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Email Queue is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 9
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care SMS Queue is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 10
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Cloud Host is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

                Case 11
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Cloud Conflict is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", vbInformation, Pc)

            End Select
            Return -1
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' GetUpperBound(0) is one less than the array length, so an empty result (upper bound -1)
    ''' gives 0 and two matches give 2. Any exception while querying is reported as 0.
    ''' </summary>
    Public Function ProcessesRunning(ByVal ProcessName As String) As Integer
        Try
            Return System.Diagnostics.Process.GetProcessesByName(ProcessName).GetUpperBound(0) + 1
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reads the default printer from a fresh PrintDocument. The exactly-two-printers test comes
    ''' first, so that combination gets the longer message; with any other count an XPS default gets
    ''' the shorter one, and the zero-printer test is reached only when the default is something
    ''' else.
    ''' </summary>
    Public Function Test_For_Printer() As Integer
        Dim pd As New Printing.PrintDocument
        Dim printername As String
        printername = (pd.PrinterSettings.PrinterName)
        If (PrinterSettings.InstalledPrinters.Count = 2) AndAlso printername = "Microsoft XPS Document Writer" Then
            MsgBox("Unable to create any reports from Pastoral Care until a printer driver has been installed on this computer." & Carriage_R_D & "At least one printer driver needs to be installed on this computer, if this computer does not use a printer then search on the internet for 'CutePDF Writer' (www.cutepdf.com), this is a PDF printer driver that creates PDF files, a free version is available for you to download and install" & Carriage_R_D & "Currently you do have installed Microsoft XPS Document Writer driver, this is not suitable for creating Pastoral Care reports.", MsgBoxStyle.Information, Pc)
            Return -1
        ElseIf printername = "Microsoft XPS Document Writer" Then
            MsgBox("Unable to create any reports while the default printer is set to Microsoft XPS Document Writer" & Carriage_R_D & "Please choose another default printer before running this report", MsgBoxStyle.Information, Pc)
            Return -1
        ElseIf PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("Unable to create this report until a printer driver has been installed on this computer." & Carriage_R_D & "At least one printer driver needs to be installed on this computer, if this computer does not use a printer then search on the internet for 'CutePDF Writer' (www.cutepdf.com), this is a PDF printer driver that creates PDF files, a free version is available for you to download and install", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        ' For report types below 5 with page setting 2 or 12, a default printer whose upper-cased
        ' name contains 'SEND TO ONENOTE' is also rejected, so any casing matches.
        If Custom_Report_type < 5 Then
            If Custom.Page_setting = 2 Or Custom.Page_setting = 12 Then
                Dim pd1 As New Printing.PrintDocument
                Dim name As String
                name = (pd1.PrinterSettings.PrinterName)
                If InStr(UCase(name), "SEND TO ONENOTE") > 0 Then
                    MsgBox("Unable to create this report as you have the One Note device selected to send this report to, One Note does not support A5 size reports", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            End If
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Gives found/tl with exactly one decimal digit, truncated rather than rounded. Str puts a
    ''' space before non-negative numbers, which Right strips, and omits the leading zero, which the
    ''' last check restores. For 2 and 3: ' .6666667' becomes '.6666667', then '.6', then '0.6'. For
    ''' 4 and 2 the text '2' has no point, so '.0' is appended.
    ''' </summary>
    Public Function average_calc(ByVal found As Integer, ByVal tl As Integer) As String
        If tl = 0 Then Return "0"
        average_calc = Str(CSng(found / tl))
        Dim lg As Integer
        lg = Len(average_calc)
        average_calc = Right(average_calc, lg - 1)
        Dim v As Integer
        v = InStr(average_calc, ".")
        If v > 0 Then
            average_calc = Left(average_calc, v + 1)
        Else
            average_calc = average_calc & ".0"
        End If
        If Left(average_calc, 1) = "." Then average_calc = "0" & average_calc
        Return average_calc
    End Function


    ''' <summary>
    ''' One decimal place, e.g. 1 of 3 gives 33.3; a zero total or any conversion error gives 0.
    ''' </summary>
    Public Function Percentage_Calc(ByVal amt As Integer, ByVal total As Integer) As Single
        Try
            If total = 0 Then Return 0
            Percentage_Calc = Math.Round(CSng((amt / total) * 100), 1)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' typ 1 gives proper case, 2 upper case and 3 lower case; any other typ returns an empty
    ''' string, not the input.
    ''' </summary>
    Public Function Format_String(ByRef d As String, ByVal typ As Integer) As String
        ' In VB a string equals Nothing when it is either Nothing or empty, so both return an
        ' empty string.
        If d = Nothing Then Return ""
        Select Case typ
            Case 1 'Prpoer case
                Return StrConv(d, vbProperCase)
            Case 2 'Uppercase
                Return d.ToUpper
            Case 3 'Lowercasae
                Return d.ToLower
        End Select
        Return ""
    End Function

    Public Function PixelToCM(pixel As Double) As Double
        ' 96 pixels give 2.54 cm.
        Return pixel * 2.54 / 96 ' Adjust the divisor based on your screen's DPI (96 is common)
    End Function

    Public Function CentimetersToInches(centimeters As Double) As Double
        Return centimeters / 2.54
    End Function
    ''' <summary>
    ''' Divides by 25.4, so the argument is treated as millimetres: 254 gives 10 inches.
    ''' </summary>
    Public Function MMToInches(centimeters As Double) As Double
        Return centimeters / 25.4
    End Function

    Public Function PixelToInches2(px As Single)
        Return px * 0.08
    End Function


    '''<summary>
    ''' Converts Pixel to Inches
    '''</summary>
    Public Function PixelToInches(px As Single)
        ' The factor is 1/96, the same pixels-per-inch assumption as PixelToCM.
        Return px * 0.010416667
    End Function


    ''' <summary>
    ''' Seeded once from the tick count; the Mod keeps the seed within Integer range so CInt cannot
    ''' overflow.
    ''' </summary>
    Private objRandom As New Random(CInt(Now.Ticks Mod Integer.MaxValue))
    Public Function GetRandomNumber(Optional Low As Integer = 1, Optional High As Integer = 1000000) As Integer
        ' Random.Next excludes its upper bound, so adding 1 makes High inclusive: the defaults
        ' give 1 to 1000000.
        Return objRandom.Next(Low, High + 1)
    End Function

    Public Function Left1(Value As String, Length As Integer) As String
        ' When Developer_Edition is 0, runtime errors here, such as from a Nothing Value, are
        ' suppressed instead of raised. Right1 and Mid1 follow the same pattern.
        If Developer_Edition = 0 Then On Error Resume Next
        If Value.Length >= Length Then
            Return Value.Substring(0, Length)
        Else
            Return Value
        End If
    End Function

    Public Function Right1(Value As String, Length As Integer) As String
        If Developer_Edition = 0 Then On Error Resume Next
        ' Takes the last Length characters: Right1("ABCDE", 2) gives "DE".
        If Value.Length >= Length Then
            Return Value.Substring(Value.Length - Length, Length)
        Else
            Return Value
        End If
    End Function

    Public Function Mid1(Value As String, start As Integer, length As Integer) As String
        If Developer_Edition = 0 Then On Error Resume Next
        ' start is 1-based. Mid1("ABCDE", 2, 3) gives "BCD"; when the range runs past the end, as
        ' in Mid1("ABC", 2, 5), the whole string comes back, not the tail.
        If start + length - 1 <= Value.Length Then
            Return Value.Substring(start - 1, length)
        Else
            Return Value
        End If
    End Function

    Public Function timer() As Long

        ' Whole seconds since midnight, rounded by CLng. Values under 5 are replaced by 86410,
        ' which is above any value the clock can produce.
        timer = CLng(DateTime.Now.TimeOfDay.TotalSeconds)
        If (timer < 5) Then
            timer = 86410
        End If
    End Function
    Public Function find_Version() As Integer

        If Developer_Edition = 0 Then On Error Resume Next
        Dim s As String
        Dim i As Integer
        s = Application.ProductVersion
        For i = Len(s) To 1 Step -1
            If Mid1(s, i, 1) = "." Then Return Microsoft.VisualBasic.Right(s, Len(s) - i)
        Next
        Return 0
    End Function

    Public Function ListAllDrives() As String()
        Dim s As String()
        s = Directory.GetLogicalDrives()
        Return s
    End Function
    ''' <summary>
    ''' Queries only when Network is -1; otherwise it returns 0. MaxRowSV above -1 is taken as at
    ''' least one locked family file, which shows the message and returns -1.
    ''' </summary>
    Public Function check_locked_family() As Integer
        If Network = -1 Then
            OpenSV("SELECT * FROM [qry_locked_family_files];")
            If MaxRowSV > -1 Then
                Dim s1, s As String
                s1 = "Unable to perform this function as currently another user is editing a family file" & Carriage_R_D
                s = "To protect the integrity of your data while the family file is being edited by another user you are unable to alter their data." & Carriage_R_D & "If this area is permanently locked access the Network Locked Files from the setup area at the main menu to unlock family files"
                MsgBox(s1 & s, vbInformation, Pc)
                Return -1
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function
End Module

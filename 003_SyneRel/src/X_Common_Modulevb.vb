' Shared helpers for the rest of the program. They log errors to a size-capped file and can email
' them, parse '#'- or ','-separated date strings into Date values, and copy database files into a
' backup folder while deleting copies past an age limit. They also work out which weekday, and
' which occurrence of it in its month, a roster date falls on, and put date ranges in order. The
' parsers share the module-level New_Data2 buffer, and results from Find_Date and
' roster_date_position are handed back through module-level variables rather than return values.
Imports MailBee.Pop3
Imports System.Windows.Forms
Imports TXTextControl
Imports SyneRel.Startup_Shutdown

Module X_Common_Modulevb

   ''' <summary>
   ''' Sets Error_Watch_Display to -1, then appends one line to Error_Record.dat as
   ''' location☺time☺message☺stack trace. The outer Catch swallows every failure, so logging never
   ''' throws back into the caller's own Catch block.
   ''' </summary>
   Public Sub Error_Record(ByVal location As Integer, ByVal Error_message As Exception)
      Try

         Error_Watch_Display = -1

         Dim Built_Data As String = "", Built_Data2 As String = "", Temp_Error As String, Temp_Error2 As String
         ' Line breaks (CR LF, or LF alone as Mono writes them) are swapped for "#$%^" so each error stays on one line of the log, with its
         ' fields split by "☺".
         Temp_Error = Error_message.Message.Replace(Carriage_R, "#$%^").Replace(vbLf, "#$%^")
         Temp_Error2 = Error_message.StackTrace.Replace(Carriage_R, "#$%^").Replace(vbLf, "#$%^")
         Try
            ' When the log passes 20000 bytes it is deleted and restarted rather than trimmed. A
            ' missing file makes the Length read throw, and that is ignored.
            If CType(My.Computer.FileSystem.GetFileInfo(local_setting_path & "Error_Record.dat"), System.IO.FileInfo).Length > 20000 Then
               System.IO.File.Delete(local_setting_path & "Error_Record.dat")
            End If
         Catch ex As Exception
         End Try
         ' done error check
         Built_Data = CStr(location) & "☺" & CStr(Now) & "☺" & Temp_Error & "☺" & Temp_Error2
         ' Append mode creates the file when it is absent, such as just after the size-cap delete.
         Dim objWriter As New System.IO.StreamWriter(local_setting_path & "Error_Record.dat", True)
         objWriter.WriteLine(Built_Data)
         objWriter.Close()
         objWriter.Dispose()

         ' The two marker files are checked separately, so when both exist the error is emailed
         ' twice, once by each sender.
         If System.IO.File.Exists(local_setting_path & "Error_Full_Email.dat") Then
            Send_Email_With_Data(Error_message.Message, Error_message.StackTrace)
         End If
         If System.IO.File.Exists(local_setting_path & "Error_Email.dat") Then
            Send_Email(Error_message.Message, Error_message.StackTrace)
         End If
      Catch
      End Try
   End Sub

   ''' <summary>
   ''' Expects year#month#day, e.g. "2016#5#1" gives 1 May 2016. Val reads leading digits only, so
   ''' an empty or non-numeric part becomes 0 and New Date throws, and fewer than three parts throws
   ''' an index error.
   ''' </summary>
   Public Function Go_Fix_Date(ByVal Get_Date_Start As String) As Date
      New_Data2 = Get_Date_Start.Split("#"c)
      Go_Fix_Date = New Date(CInt(Val(New_Data2(0))), CInt(Val(New_Data2(1))), CInt(Val(New_Data2(2))))
   End Function

   Public Function Go_Fix_Date_Time(ByVal Get_Date_Start As String) As Date
      New_Data2 = Get_Date_Start.Split("#"c)
      ' Takes year#month#day#hour#minute, and seconds are always set to zero.
      Go_Fix_Date_Time = New Date(CInt(Val(New_Data2(0))), CInt(Val(New_Data2(1))), CInt(Val(New_Data2(2))), CInt(Val(New_Data2(3))), CInt(Val(New_Data2(4))), CInt("0"))
   End Function

   Public Function Go_Fix_Date_Time2(ByVal Get_Date_Start As String) As Date
      New_Data2 = Get_Date_Start.Split("#"c)
      ' Same as Go_Fix_Date_Time but reads a sixth part as seconds.
      Go_Fix_Date_Time2 = New Date(CInt(Val(New_Data2(0))), CInt(Val(New_Data2(1))), CInt(Val(New_Data2(2))), CInt(Val(New_Data2(3))), CInt(Val(New_Data2(4))), CInt(Val(New_Data2(5))))
   End Function


   Public Function Internet_Test() As Integer
      Return -1
   End Function

   ''' <summary>
   ''' Runs at most once per two days, judged by the creation time of Backup_Last_Time.dat, or at
   ''' once when that file is missing.
   ''' </summary>
   Public Sub Backup_Data_Files()
      Try
         ' only do once every 2 days
         Dim Do_it As Integer
         If System.IO.File.Exists(Backup_Folder & "Backup_Last_Time.dat") Then
            If System.IO.File.GetCreationTime(Backup_Folder & "Backup_Last_Time.dat") < Now.AddDays(-2) Then
               Do_it = -1
            End If
         Else
            Do_it = -1
         End If
         If Do_it = -1 Then
            ' Old copies are pruned before new ones are written, so today's copies are never at
            ' risk of deletion.
            Remove_Old_Backups()
            ' Not zero-padded, e.g. 1 May 2016 gives "1_5_2016_". A second run on the same day
            ' overwrites that day's copies.
            Dim Temp_Date As String = Now.Day & "_" & Now.Month & "_" & Now.Year & "_"

            Dim x As Integer
            For x = 1 To 7
               ' Backup_Data(n, 0) = -1 selects which of the seven Church folders to copy. A
               ' failed copy is logged and the loop moves on to the next folder.
               If Backup_Data(x - 1, 0) = -1 Then
                  Try
                     Dim Source As String = Data_Folder & "Church" & CStr(x) & "\" & Family_DB
                     Dim Destination As String = Backup_Folder & Temp_Date & "Church" & CStr(x) & "_" & Family_DB
                     If System.IO.File.Exists(Source) Then
                        System.IO.File.Copy(Source, Destination, True)
                     End If
                  Catch ex As Exception
                     Error_Record(3, ex)
                  End Try
               End If
            Next x

            ' global
            Try
               Dim Source As String = Global_path & Global_DB
               Dim Destination As String = Backup_Folder & Temp_Date & Global_DB
               If System.IO.File.Exists(Source) Then
                  System.IO.File.Copy(Source, Destination, True)
               End If
            Catch ex As Exception
               Error_Record(4, ex)
            End Try

            ' log
            If System.IO.File.Exists(Backup_Folder & "Backup_Last_Time.dat") Then
               System.IO.File.Delete(Backup_Folder & "Backup_Last_Time.dat")
            End If
            Dim objWriter As New System.IO.StreamWriter(Backup_Folder & "Backup_Last_Time.dat")
            objWriter.WriteLine(Now)
            objWriter.Close()
            objWriter.Dispose()
            ' The creation time is set explicitly because Windows can give a file recreated under
            ' a just-deleted name the old file's creation time. Without this, the two-day check
            ' could keep passing.
            System.IO.File.SetCreationTime(Backup_Folder & "Backup_Last_Time.dat", Now)
         End If
      Catch ex As Exception
         Error_Record(5, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Unlike Backup_Data_Files this has no two-day gate, so each call makes a new copy of the
   ''' Church1 database only, in the C3 subfolder. Copies are kept for 50 days.
   ''' </summary>
   Public Sub C3_Backup_Data_Files()
      Try
         Try
            Dim d As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(Backup_Folder & "C3\")
            Dim files() As System.IO.FileInfo = d.GetFiles("*.Pas")
            For Each f As System.IO.FileInfo In files
               If f.CreationTime < Date.Now.AddDays(-50) Then
                  System.IO.File.Delete(f.FullName)
               End If
            Next f
         Catch ex As Exception
            Error_Record(6, ex)
         End Try

         ' Includes hour, minute and second, so repeated calls only overwrite each other within
         ' the same second.
         Dim Temp_Date As String = Now.Day & "_" & Now.Month & "_" & Now.Year & "_" & Now.Hour & "_" & Now.Minute & "_" & Now.Second & "_"
         Dim x As Integer
         For x = 1 To 1
            If Backup_Data(x - 1, 0) = -1 Then
               Try
                  Dim Source As String = Data_Folder & "Church" & CStr(x) & "\" & Family_DB
                  Dim Destination As String = Backup_Folder & "C3\" & Temp_Date & Family_DB
                  If System.IO.File.Exists(Source) Then
                     System.IO.File.Copy(Source, Destination, True)
                  End If
               Catch ex As Exception
                  Error_Record(3, ex)
               End Try
            End If
         Next x
      Catch ex As Exception
         Error_Record(5, ex)
      End Try
   End Sub

   Public Sub Remove_Old_Backups()
      Try
         Dim d As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(Backup_Folder)
         ' GetFiles without a search option looks only in the top folder, so the C3 subfolder's
         ' copies are left to C3_Backup_Data_Files. Files that do not match *.Pas are never
         ' removed.
         Dim files() As System.IO.FileInfo = d.GetFiles("*.Pas")
         For Each f As System.IO.FileInfo In files
            If f.CreationTime < Date.Now.AddDays(-28) Then
               System.IO.File.Delete(f.FullName)
            End If
         Next f
      Catch ex As Exception
         Error_Record(6, ex)
      End Try
   End Sub

   ''' <summary>
   ''' The comparison is case-sensitive after trimming, so "true" gives 0. This version returns -1
   ''' for a match, True_False2 returns 1.
   ''' </summary>
   Public Function True_False(ByVal A As String) As Integer
      If Trim(A) = "True" Then
         Return -1
      End If
      Return 0
   End Function

   Public Function True_False2(ByVal A As String) As Integer
      If Trim(A) = "True" Then
         Return 1
      End If
      Return 0
   End Function

   Public Sub Find_Date(ByVal File_Name As String)
      File_Name = Right1(File_Name, Len(File_Name) - 6)
      ' Month, day and year are read at offsets 2, 5 and 8 after "_A", so each must be two digits
      ' with one separator. For example "_A05_01_2016" gives M=5, D=1, Y=2016, with Val stopping
      ' at each "_".
      Dim a As Integer = InStr(File_Name, "_A")
      Dim M As Integer = CInt(Val(Mid(File_Name, a + 2)))
      Dim D As Integer = CInt(Val(Mid(File_Name, a + 5)))
      Dim Y As Integer = CInt(Val(Mid(File_Name, a + 8)))
      Record_Date = New Date(Y, M, D)
      DB_SQL_Date = DB_Date_Format(CStr(Record_Date))
      DB_Save_Date = Date_Short_Time(CStr(Record_Date))
   End Sub

   Public Function DB_Date_Format(ByVal Dt As String) As String
      ' CDate parses in the current culture but the output is always invariant MM/dd/yyyy. For
      ' example, with a day-first culture "01/05/2016" becomes "05/01/2016".
      Return CDate(Dt).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)  ' formats to 05/01/2016
   End Function

   Public Function Get_Guest_Time_Stamp(ByVal Cloud_Stamp As String) As Date
      ' An empty stamp yields 1900-01-01 00:00:01, a date older than any real stamp. Otherwise the
      ' order is year,month,day,hour,minute,second.
      If Len(Cloud_Stamp) = 0 Then
         Return New Date(1900, 1, 1, 0, 0, 1)
      Else
         New_Data2 = Cloud_Stamp.Split(","c)
         Dim Y As Integer = CInt(Val(New_Data2(0)))
         Dim M As Integer = CInt(Val(New_Data2(1)))
         Dim D As Integer = CInt(Val(New_Data2(2)))
         Dim H As Integer = CInt(Val(New_Data2(3)))
         Dim Mi As Integer = CInt(Val(New_Data2(4)))
         Dim S As Integer = CInt(Val(New_Data2(5)))
         Return New Date(Y, M, D, H, Mi, S)
      End If
   End Function

   ''' <summary>
   ''' Sets roster_day_position to 0 (Sunday) through 6 (Saturday), and roster_month_position to
   ''' which occurrence, 1 to 5, of that weekday the date is in its month. On any error both stay
   ''' unchanged.
   ''' </summary>
   Public Sub roster_date_position(ByVal date_in As String)
      Dim door As Date, Temp_Date As String
      Dim Day_Var As Integer
      Dim Month_Var As Integer
      Dim Start_Date As String
      Try
         Temp_Date = ""
         door = CDate(date_in)
         ' Roster_Date_Ausy_USA = 1 selects a day-first layout, and any other value selects
         ' month-first.
         Select Case Roster_Date_Ausy_USA
            Case 1
               Start_Date = door.ToString("dd/MM/yyyy")
            Case Else
               Start_Date = door.ToString("MM/dd/yyyy")
         End Select
         ' DayOfWeek.ToString always gives English names, so these cases match under any culture.
         Select Case door.DayOfWeek.ToString
            Case "Sunday"
               Day_Var = 0
               Temp_Date = "Sunday"
            Case "Monday"
               Day_Var = 1
               Temp_Date = "Monday"
            Case "Tuesday"
               Day_Var = 2
               Temp_Date = "Tuesday"
            Case "Wednesday"
               Day_Var = 3
               Temp_Date = "Wednesday"
            Case "Thursday"
               Day_Var = 4
               Temp_Date = "Thursday"
            Case "Friday"
               Day_Var = 5
               Temp_Date = "Friday"
            Case "Saturday"
               Day_Var = 6
               Temp_Date = "Saturday"
         End Select
         Select Case Roster_Date_Ausy_USA
            Case 1
               Dim x As Integer
               ' Tries days 01 to 07 of the same month and keeps the first with the same weekday.
               ' For example, 15/05/2016 is a Sunday, and day 01 is already a Sunday, so Temp_Date
               ' becomes "01/05/2016".
               For x = 1 To 7
                  If CDate(Date_Short_Time("0" & Trim(Str(x)) & Mid(Start_Date, 3, 10))).DayOfWeek.ToString = Temp_Date Then
                     Temp_Date = "0" & Trim(Str(x)) & Mid(Start_Date, 3, 10)
                     Exit For
                  End If
               Next
            Case Else
               Dim x As Integer
               For x = 1 To 7
                  If CDate(Date_Short_Time(Left(Start_Date, 3) & "0" & Trim(Str(x)) & Mid(Start_Date, 6, 10))).DayOfWeek.ToString = Temp_Date Then
                     Temp_Date = Left(Start_Date, 3) & "0" & Trim(Str(x)) & Mid(Start_Date, 6, 10)
                     Exit For
                  End If
               Next
         End Select
         ' Steps forward a week at a time and records which step equals the input. From
         ' "01/05/2016", the third step "15/05/2016" matches, giving 3. This only works when
         ' Forced_Date_Format produces the same layout as Start_Date; otherwise nothing matches
         ' and the value stays 0.
         If Temp_Date = Start_Date Then Month_Var = 1
         Temp_Date = DateAdd("d", 7, Temp_Date).ToString(Forced_Date_Format)
         If Temp_Date = Start_Date Then Month_Var = 2
         Temp_Date = DateAdd("d", 7, Temp_Date).ToString(Forced_Date_Format)
         If Temp_Date = Start_Date Then Month_Var = 3
         Temp_Date = DateAdd("d", 7, Temp_Date).ToString(Forced_Date_Format)
         If Temp_Date = Start_Date Then Month_Var = 4
         Temp_Date = DateAdd("d", 7, Temp_Date).ToString(Forced_Date_Format)
         If Temp_Date = Start_Date Then Month_Var = 5
         roster_day_position = Day_Var
         roster_month_position = Month_Var
      Catch ex As Exception
         Error_Record(7, ex)
      End Try
   End Sub

   Public Sub Fix_actual_Dates(ByRef Dt_Lower As String, ByRef Dt_Upper As String)
      ' Orders the pair first so both come back earliest-then-latest, then rewrites both as
      ' MM/dd/yyyy.
      Correct_Date_Order(Dt_Lower, Dt_Upper)
      Dt_Lower = DB_Date_Format(Dt_Lower)
      Dt_Upper = DB_Date_Format(Dt_Upper)
   End Sub

   Public Sub Correct_Date_Order(ByRef Dt_Lower As String, ByRef Dt_Upper As String)
      ' Compares parsed dates, not the strings. Equal dates are left in place.
      If CDate(Dt_Lower) > CDate(Dt_Upper) Then
         Swap(Dt_Lower, Dt_Upper)
      End If
   End Sub

   Public Sub Swap(ByRef AA As String, ByRef b As String)
      Dim c As String
      c = AA
      AA = b
      b = c
   End Sub
End Module

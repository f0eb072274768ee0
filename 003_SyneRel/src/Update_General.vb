Imports System.IO
Imports System.Data.OleDb
Imports TXTextControl.DocumentServer
Imports TXTextControl
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Net.NetworkInformation

Module Update_General

    ''' <summary>
    ''' Family files run first. After the people file (area 2), a Family_Primary_Setup_conflict of
    ''' -1 skips the remaining family files, Update_Last_Edit and all individual files, but the
    ''' unpacked file is still deleted. Area numbers below 1 match no case and are skipped.
    ''' </summary>
    Public Sub update_Family()
        Try


            ' change all file names to match between Parchment Cloud and PC6

            Update_File_Names()
            Dim fl As String = ""

            ' will always be one level of file here
            ' determine the level and update
            For Z = 0 To UBound(Update_Fm_File)
                fl = Update_Fm_File(Z)
                Select Case Update_Fm_Area(Z)

                    Case 1

                        ' this will update the family file name file, last
                        Update_Family_Surname(fl, 1)
                    Case 2
                        ' this will update the people.csv
                        update_people(fl, 2)
                        If Family_Primary_Setup_conflict = -1 Then
                            GoTo 100
                        End If
                    Case Is > 2
                        ' everything else will update like a template
                        Update_Common_Family_Areas(Update_Fm_Area(Z), fl)


                End Select

            Next
            ' update the last change date
            Update_Last_Edit()

            ' individual file updates
            ' Here everything will update like a template

            For Z = 0 To UBound(Update_In_File)
                fl = Update_In_File(Z)
                Update_Common_Individual_Areas(Update_In_Area(Z), fl)


            Next

100:
            ' delete the source file 
            If System.IO.File.Exists(Current_Unpacked_file) Then
                System.IO.File.Delete(Current_Unpacked_file)
            End If

        Catch ex As Exception
            ' An exception skips the delete above, so the unpacked file stays in place.
            err("Update Family File", ex, "", 0)
        End Try
    End Sub

End Module

' Applies an update file that adds a new person to an existing family, first the family-wide areas
' and then the individual ones, and then deletes the unpacked file. Update_File_Names fills the
' parallel file and area arrays that both loops read.
Imports System.IO

Module Update_New_Person
    Public Sub Update_New_Person_Family()

        Dim X As Integer
        Dim File_segment As String

        Try

            Update_Common.Update_File_Names()

            'Anything Other than Core Data
            For X = 0 To UBound(Update_Fm_File)
                File_segment = Update_Fm_File(X)
                ' Area 1 is the surname and area 2 the people records. Every higher area number
                ' goes to the shared family handler together with that number.
                Select Case Update_Fm_Area(X)
                    Case 1 ' Surname
                        Update_Common_Control.Update_Family_Surname(File_segment, 1)
                    Case 2
                        Update_Common_Control.Update_people(File_segment, 2)
                        ' When the people update leaves Family_Primary_Setup_conflict at -1, the
                        ' remaining family areas and all individual areas are skipped, but the
                        ' cleanup still runs.
                        If Family_Primary_Setup_conflict = -1 Then GoTo quick_ex
                    Case > 2
                        Update_Common_Control.Update_Common_Family_Areas(Update_Fm_Area(X), File_segment)
                End Select
            Next


            'Anything Right to Individauls
            For X = 0 To UBound(Update_In_File)
                File_segment = Update_In_File(X)
                Update_Common_Control.Update_Common_Individual_Areas(Update_In_Area(X), File_segment)
            Next

quick_ex:
100:
            ' Cleanup
            If File.Exists(Current_Unpacked_file) = True Then File.Delete(Current_Unpacked_file)

        Catch ex As Exception
            ' When an error reaches this point, the unpacked file is not deleted.
            Error_Record(71, ex)
            If allow_Errors = -1 Then
                err("Update Existing file with New Person", ex, "", 0)
            End If
        End Try

    End Sub


End Module

''' <summary>
''' Hosts the spell checker and its dictionaries on a form placed below the bottom of the screen. On
''' load it adds whichever US and Australian OpenOffice dictionaries exist. It then loads the user
''' dictionary from the local settings folder, or creates and saves an empty one there. Word
''' additions and removals, whether from the editor window or from the checker's own event, set
''' Dictionary_New_Word_Added to -1, and Save_User_Dictionary writes the file only when that flag is
''' -1.
''' </summary>
Public Class Startup_Background
    ''' <summary>
    ''' Declared without a type, so the field is Object and calls on it such as save and toarray are
    ''' resolved at run time.
    ''' </summary>
    Dim User_Dictionary = New TXTextControl.Proofing.UserDictionary

    Private Sub TxSpellChecker1_UserDictionaryWordAdded(sender As Object, e As TXTextControl.Proofing.UserDictionaryWordAddedEventArgs) Handles TxSpellChecker1.UserDictionaryWordAdded
        Dictionary_New_Word_Added = -1
    End Sub

    Private Sub Help_Background_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Top = Screen.PrimaryScreen.Bounds.Height + 200 : Me.Left = 0

        If System.IO.File.Exists(root_path & "Dictionaries\en_US.dic") Then
            Dim OODictionary = New TXTextControl.Proofing.OpenOfficeDictionary(root_path & "Dictionaries\en_US.dic")
            '' Add the dictionary to the spell checker
            TxSpellChecker1.Dictionaries.Add(OODictionary)
        End If

        If System.IO.File.Exists(root_path & "Dictionaries\en_AU.dic") Then
            Dim OODictionary = New TXTextControl.Proofing.OpenOfficeDictionary(root_path & "Dictionaries\en_AU.dic")
            '' Add the dictionary to the spell checker
            TxSpellChecker1.Dictionaries.Add(OODictionary)
        End If

        If System.IO.File.Exists(local_setting_path & "Dictionary\User_Dictionary.txd") Then

            User_Dictionary = New TXTextControl.Proofing.UserDictionary(local_setting_path & "Dictionary\User_Dictionary.txd")

            TxSpellChecker1.Dictionaries.Add(User_Dictionary)

            ' When a user dictionary already exists it is loaded, and the creation steps below are
            ' skipped.
            Exit Sub


        End If
        Try
            MkDir(local_setting_path & "Dictionary")
        Catch ex As Exception

        End Try


        User_Dictionary.name = "User_Dictionary.txd"
        User_Dictionary.AddWord("")
        TxSpellChecker1.Dictionaries.Add(User_Dictionary)
        User_Dictionary.save(local_setting_path & "Dictionary\User_Dictionary.txd")

    End Sub

    Public Sub Save_User_Dictionary()
        If Dictionary_New_Word_Added = -1 Then
            User_Dictionary.save(local_setting_path & "Dictionary\User_Dictionary.txd")
        End If
    End Sub
    Public Sub Add_User_Dictionary()
        Global_listbox.Items.Clear()
        Global_listbox.Items.AddRange(User_Dictionary.toarray)
    End Sub
    Public Sub Remover_Dictionary_Word(wrd As String)
        User_Dictionary.RemoveWord(wrd)
        Dictionary_New_Word_Added = -1
    End Sub
    Public Sub Add_Dictionary_Word(wrd As String)
        User_Dictionary.addword(wrd)
        Dictionary_New_Word_Added = -1
    End Sub


End Class

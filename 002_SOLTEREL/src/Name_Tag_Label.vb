''' <summary>
''' Name tags (48): Class_Room_Name_Tag_Label's name tags, laid out by the saved name tag format the label
''' pre-flight picked (Name_Tag_Id), over the people's Master_Table (its Surname and Name columns); the class
''' room's medical alert and pickup id lines (pass34, pass35) are class options and stay off here.
''' </summary>
Public Class Name_Tag_Label
    Inherits Class_Room_Name_Tag_Label

    Public Sub New()
        MyBase.New()
        pass34 = 0
        pass35 = 0
    End Sub
End Class

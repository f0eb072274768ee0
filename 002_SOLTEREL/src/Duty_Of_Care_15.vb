''' <summary>
''' Duty of care list, as its sibling Duty_Of_Care_14.
''' </summary>
Public Class Duty_Of_Care_15
    Inherits Duty_Of_Care_14
End Class

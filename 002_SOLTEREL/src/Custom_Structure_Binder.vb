Imports System.Runtime.Serialization

''' <summary>
''' The types a custom report or directory file may hold, for the BinaryFormatter that reads one back
''' (Customs_Main_Report, Report_Save_Load, Directory_Save_Load): the layout records of Custom_Structure
''' that Save_Custom_Report and Save_Custom_Directory write, alone or in arrays, and the strings, numbers
''' and number arrays inside them. A file naming any other type is refused as corrupt.
''' </summary>
Public Class Custom_Structure_Binder
    Inherits SerializationBinder

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim Records As Type = GetType(Global.Custom_Report.Custom_Structure)
        Dim Found As Type = Records.Assembly.GetType(typeName.Split("["c)(0))
        If Found IsNot Nothing AndAlso Found.DeclaringType Is Records Then Return Records.Assembly.GetType(typeName)
        Found = Type.GetType(typeName.Split("["c)(0))
        If Found IsNot Nothing AndAlso (Found.IsPrimitive OrElse Found Is GetType(String)) Then Return Type.GetType(typeName)
        Throw New SerializationException("A custom report file holds no " & typeName & ".")
    End Function
End Class

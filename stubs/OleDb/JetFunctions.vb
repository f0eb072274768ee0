' Part of the Jet OLE DB stand-in (see OleDb.vb): the Jet functions that the suite's SQL calls (Month, Day, IIf,
' IsNull, DateDiff, Format), registered with SQLite under their Jet names (IsNull as Jet_IsNull, ISNULL being an
' operator word in SQLite) and worked by Visual Basic's own.
Imports Mono.Data.Sqlite

Friend Module JetFunctions

    Private _registered As Boolean

    ''' <summary>Registers the functions once; SQLite binds them to each connection opened after.</summary>
    Friend Sub Register()
        If _registered Then Return
        For Each t As Type In {GetType(JetMonth), GetType(JetDay), GetType(JetIIf), GetType(JetIsNull), GetType(JetDateDiff), GetType(JetFormat)}
            SqliteFunction.RegisterFunction(t)
        Next
        _registered = True
    End Sub

    Private Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ''' <summary>A value as Jet treats it in a date function: the files' date text read as a Date.</summary>
    Private Function AsDateIfDate(v As Object) As Object
        Dim d As Date
        If TypeOf v Is String AndAlso JetValues.TryDate(CStr(v), d) Then Return d
        Return v
    End Function

    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Private Class JetMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Return CLng(JetValues.ToDate(args(0)).Month)
        End Function
    End Class

    <SqliteFunction(Name:="Day", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Private Class JetDay
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Return CLng(JetValues.ToDate(args(0)).Day)
        End Function
    End Class

    <SqliteFunction(Name:="IIf", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Private Class JetIIf
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Dim test As Boolean = Not IsNull(args(0)) AndAlso CDbl(args(0)) <> 0
            Return If(test, args(1), args(2))
        End Function
    End Class

    <SqliteFunction(Name:="Jet_IsNull", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Private Class JetIsNull
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return If(IsNull(args(0)), -1L, 0L)
        End Function
    End Class

    <SqliteFunction(Name:="DateDiff", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Private Class JetDateDiff
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            If IsNull(args(1)) OrElse IsNull(args(2)) Then Return DBNull.Value
            Return DateAndTime.DateDiff(CStr(args(0)), JetValues.ToDate(args(1)), JetValues.ToDate(args(2)))
        End Function
    End Class

    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Private Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            If IsNull(args(0)) Then Return DBNull.Value
            Return Strings.Format(AsDateIfDate(args(0)), CStr(args(1)))
        End Function
    End Class

End Module

' Reorders arrays randomly. Shuffle swaps elements in place using System.Random, while
' ShuffleArray builds a new Object array by repeatedly taking a random item out of a shrinking
' ArrayList. RandomNumber supplies those indices from cryptographic bytes held in module-level
' fields.
Imports System.Security.Cryptography
Imports System.Windows.Forms

Module Exchange_Sub
    Dim Random As New RNGCryptoServiceProvider
    Dim Bytes(4) As Byte

    Public Sub Shuffle(ByRef shuffleArray As Array)
        Dim i, j As Integer
        Dim temp As Object
        Dim r As New Random

        For i = 0 To shuffleArray.Length - 1
            ' j runs from i to the last index, so an element may keep its place.
            j = r.Next(i, shuffleArray.Length)
            temp = shuffleArray(i)
            shuffleArray(i) = shuffleArray(j)
            shuffleArray(j) = temp
        Next
    End Sub

    Public Function ShuffleArray(argArr As Array) As Array
        Dim arl As New ArrayList(argArr)
        Dim nret As Array = Array.CreateInstance(GetType(Object), arl.Count)
        Dim nTemp As Integer

        For i As Integer = 0 To arl.Count - 1
            nTemp = RandomNumber(arl.Count)
            nret(i) = arl(nTemp)
            arl.RemoveAt(nTemp)
        Next
        arl = Nothing
        Return nret
    End Function

    Public Function RandomNumber(argMax As Integer) As Integer
        If argMax <= 0 Then Throw New Exception
        Random.GetBytes(Bytes)
        ' ToInt32 reads the first four bytes, and Mod keeps the sign, giving -(argMax-1) to
        ' argMax-1, e.g. -7 Mod 5 = -2.
        Dim ret As Integer = BitConverter.ToInt32(Bytes, 0) Mod argMax
        ' Negating maps the result into 0 to argMax-1, e.g. -2 becomes 2.
        If Not ret >= 0 Then ret = -ret
        Return ret
    End Function


End Module

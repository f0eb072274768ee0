''' <summary>
''' At load, fills mLabels from ControlArrayUtils.getControlArray, puts three designer labels into
''' mymanualLabels by hand, and hooks the first three mLabels entries to one shared click handler.
''' The buttons change label text through these arrays, so they rely on Load having run first.
''' </summary>
Public Class ControlArrays

    Private mTextBoxes() As TextBox

    Private mButtons() As Button
    Private mLabels() As Label
    Private mListboxs As ListBox
    ''' <summary>
    ''' Bound 10 gives eleven slots; only 0 to 2 are set, and the rest stay Nothing.
    ''' </summary>
    Private mymanualLabels(10) As Label

    Private Sub PlayArea_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mLabels = ControlArrayUtils.getControlArray(Me, "Label")

        mymanualLabels(0) = Labelm0
        mymanualLabels(1) = Labelm1
        mymanualLabels(2) = Labelm2


        Dim lIndex As Integer
        ' Requires getControlArray to return at least three labels.
        For lIndex = 0 To 2
            AddHandler mLabels(lIndex).Click, AddressOf Label_Click

        Next lIndex
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        mLabels(2).Text = "ttttt"
    End Sub

    Private Sub Label_Click _
    (ByVal sender As Object, ByVal e As EventArgs)
        MsgBox(sender.name & " was clicked.")
    End Sub

    Private Sub Label0_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        mymanualLabels(1).Text = "Manually set up group"
    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs) Handles Button1.Click
        mLabels(0).Text = "test"
    End Sub
End Class

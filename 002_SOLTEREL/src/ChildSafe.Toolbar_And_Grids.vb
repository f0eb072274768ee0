' Declares two event-raising DataGridView fields as part of this Windows Forms form.
Partial Public Class ChildSafe
    Inherits System.Windows.Forms.Form


    Private WithEvents CarePlus_comment As System.Windows.Forms.DataGridView
    Private WithEvents CarePlus_event As System.Windows.Forms.DataGridView
End Class

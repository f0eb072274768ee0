Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The program's images (the attachment button's two states), read from RalvoZo.Resources.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("RalvoZo.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Attachment_active() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Attachment_active"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Attachment_none() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Attachment_none"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

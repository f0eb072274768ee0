' The project's resources: the images that the forms read through My.Resources (blank placeholders in My/Resources.resx).
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SOLTEREL_Directory.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Blank_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blank_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blank_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blank_4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blank_5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blank_6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_6", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blank_7() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_7", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blank_8() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_8", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blank_9() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blank_9", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Attachment_active() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Attachment_active", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Attachment_none() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Attachment_none", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace

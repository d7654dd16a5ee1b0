Option Strict On
Option Explicit On

Namespace My.Resources

    'Strongly typed access to the images in My Project/Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WEDDINGPLANNERS.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property _1cancel() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("_1cancel")
            End Get
        End Property

        Friend ReadOnly Property _1delete() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("_1delete")
            End Get
        End Property

        Friend ReadOnly Property _1save() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("_1save")
            End Get
        End Property

        Friend ReadOnly Property _1update() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("_1update")
            End Get
        End Property

        Friend ReadOnly Property border() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("border")
            End Get
        End Property

        Friend ReadOnly Property helpicon() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("helpicon")
            End Get
        End Property

        Friend ReadOnly Property MenuText() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("MenuText")
            End Get
        End Property

        Friend ReadOnly Property PINKbackground() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("PINKbackground")
            End Get
        End Property

        Friend ReadOnly Property PROlogotr() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("PROlogotr")
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources

    ''' <summary>
    ''' Reads the images of Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SukebanChecker.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Smiley() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Smiley"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Smiley_Blue() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Smiley_Blue"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Smiley_Sad() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Smiley_Sad"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

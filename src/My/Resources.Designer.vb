Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's own resources (My Project), read from intoradio.Resources.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("intoradio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' The program's logo in the main window's header.
        ''' </summary>
        Friend ReadOnly Property intoradio() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("intoradio"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

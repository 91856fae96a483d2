Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to the strings of Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Lorvilor.Utils.RTF.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property InvalidBulletStyle() As String
            Get
                Return ResourceManager.GetString("InvalidBulletStyle")
            End Get
        End Property

        Friend ReadOnly Property InvalidFileObjectType() As String
            Get
                Return ResourceManager.GetString("InvalidFileObjectType")
            End Get
        End Property

        Friend ReadOnly Property RTFFailedOpeningImage() As String
            Get
                Return ResourceManager.GetString("RTFFailedOpeningImage")
            End Get
        End Property

        Friend ReadOnly Property RTFFailedAppendingImage() As String
            Get
                Return ResourceManager.GetString("RTFFailedAppendingImage")
            End Get
        End Property

    End Module

End Namespace

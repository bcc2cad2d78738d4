Namespace My.Resources

    ''' <summary>
    ''' The project's string resources (Resources.resx).
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BraneTro.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' The licence data handed to the licence library.
        ''' </summary>
        Friend ReadOnly Property glk() As String
            Get
                Return ResourceManager.GetString("glk")
            End Get
        End Property
    End Module
End Namespace

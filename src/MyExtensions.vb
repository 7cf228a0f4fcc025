''' <summary>
''' Holds the program's mode. Mono mode limits printing to the header and five rows, and the CSV
''' export to the first five months.
''' </summary>
Public Module MyExtensions
    Dim monoMode As Boolean

    ''' <summary>
    ''' True while the program is in Mono mode.
    ''' </summary>
    Public ReadOnly Property IsMono() As Boolean
        Get
            Return monoMode
        End Get
    End Property

    ''' <summary>
    ''' Sets the mode.
    ''' </summary>
    ''' <param name="value">True for Mono mode, False for normal mode</param>
    Public Sub SetMode(ByVal value As Boolean)
        monoMode = value
    End Sub

    ''' <summary>
    ''' Switches to the other mode.
    ''' </summary>
    Public Sub ChangeMode()
        monoMode = Not monoMode
    End Sub

    ''' <summary>
    ''' Sets Mono mode when the title is the Mono mode title, normal mode otherwise.
    ''' </summary>
    ''' <param name="title">A window title</param>
    Public Sub ReadMode(ByVal title As String)
        monoMode = (title = My.Resources.MonoApplicationTitle)
    End Sub

End Module

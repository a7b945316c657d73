Namespace DordaTra.uSystem.uIO
    ''' <summary>
    ''' Window state a shortcut opens its target in, at Windows Script Host's values.
    ''' </summary>
    Public Enum WshWindowStyle
        WshMaximizedFocus = 3
    End Enum
End Namespace

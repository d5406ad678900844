''' <summary>
''' The host's property form, as far as the panels name it: its view modes, which are the
''' DisplayMode values that the panels take.
''' </summary>
Public Class cwPropsForm
    Public Enum ViewMode As Byte
        Edit = 0
        View = 1
        EditInSitu = 2
    End Enum
End Class

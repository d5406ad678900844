''' <summary>
''' Shared public integer fields holding spacing distances, left padding, and label and text control
''' heights.
''' </summary>
Module GlobalConstants
    Public VERTICALDISTANCE As Integer = 27
    Public HORIZONTALDISTANCE As Integer = 7
    Public LBLLEFTPAD As Integer = 3
    Public TXTLEFTPAD As Integer = 4
    Public LBLCTRLHEIGHT As Integer = 21
    Public TXTCTRLHEIGHT As Integer = 20

End Module

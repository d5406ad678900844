' Stand-in for a third-party WinForms control library that no package registry serves here.
' Written only from how src/ calls it: the members below are the ones src/ uses, and nothing more.
' GroupPanel is a plain Panel that paints its style's background and border; MessageBoxEx hands on
' to the standard MessageBox.

Imports System.Drawing
Imports System.Windows.Forms

Namespace DevComponents.DotNetBar

    Public Enum eDotNetBarStyle
        Office2007
        StyleManagerControlled
    End Enum

    Public Enum eColorSchemePart
        PanelBorder
        PanelText
    End Enum

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
    End Enum

    ''' <summary>The visual style of a GroupPanel (the values the designers set).</summary>
    Public Class ElementStyle
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BackColorGradientAngle As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderTopWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderColorSchemePart As eColorSchemePart = eColorSchemePart.PanelBorder
        Public Property TextColorSchemePart As eColorSchemePart = eColorSchemePart.PanelText
        Public Property CornerDiameter As Integer
        Public Property CornerType As eCornerType = eCornerType.Square
        Public Property TextAlignment As eStyleTextAlignment = eStyleTextAlignment.Near
        Public Property TextLineAlignment As eStyleTextAlignment = eStyleTextAlignment.Near
    End Class

    ''' <summary>Message box calls; they hand on to System.Windows.Forms.MessageBox.</summary>
    Public NotInheritable Class MessageBoxEx
        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons,
                                    ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons,
                                    ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    ''' <summary>
    ''' A container panel. Its style is read when it paints. The background is Style.BackColor (or a gradient to Style.BackColor2 at
    ''' Style.BackColorGradientAngle) when set, otherwise CanvasColor, otherwise the panel's own
    ''' BackColor; DisabledBackColor replaces it while disabled. The border widths are drawn in the
    ''' system's control-dark colour. Colour schemes, corners and mouse styles are kept but not drawn.
    ''' </summary>
    Public Class GroupPanel
        Inherits Panel

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property ColorSchemeStyle As DevComponents.DotNetBar.eDotNetBarStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Public Property CanvasColor As Color = SystemColors.Control
        Public Property DisabledBackColor As Color = Color.Empty
        Public ReadOnly Property Style As New DevComponents.DotNetBar.ElementStyle()
        Public ReadOnly Property StyleMouseDown As New DevComponents.DotNetBar.ElementStyle()
        Public ReadOnly Property StyleMouseOver As New DevComponents.DotNetBar.ElementStyle()

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            ' Let the parent show through first, so transparent colours work.
            MyBase.OnPaintBackground(e)
            Dim rect As Rectangle = ClientRectangle
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return

            Dim back As Color
            If Not Enabled AndAlso Not DisabledBackColor.IsEmpty Then
                back = DisabledBackColor
            ElseIf Not Style.BackColor.IsEmpty Then
                back = Style.BackColor
            Else
                back = CanvasColor
            End If

            If Enabled AndAlso Not Style.BackColor.IsEmpty AndAlso Not Style.BackColor2.IsEmpty AndAlso
               Style.BackColor2 <> Style.BackColor Then
                Using br As New Drawing2D.LinearGradientBrush(rect, Style.BackColor, Style.BackColor2,
                                                              CSng(Style.BackColorGradientAngle))
                    e.Graphics.FillRectangle(br, rect)
                End Using
            ElseIf Not back.IsEmpty AndAlso back.A > 0 Then
                Using br As New SolidBrush(back)
                    e.Graphics.FillRectangle(br, rect)
                End Using
            End If

            Using br As New SolidBrush(SystemColors.ControlDark)
                If Style.BorderLeftWidth > 0 Then e.Graphics.FillRectangle(br, 0, 0, Style.BorderLeftWidth, rect.Height)
                If Style.BorderTopWidth > 0 Then e.Graphics.FillRectangle(br, 0, 0, rect.Width, Style.BorderTopWidth)
                If Style.BorderRightWidth > 0 Then e.Graphics.FillRectangle(br, rect.Width - Style.BorderRightWidth, 0, Style.BorderRightWidth, rect.Height)
                If Style.BorderBottomWidth > 0 Then e.Graphics.FillRectangle(br, 0, rect.Height - Style.BorderBottomWidth, rect.Width, Style.BorderBottomWidth)
            End Using
        End Sub
    End Class

End Namespace

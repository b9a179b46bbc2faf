''' <summary>
''' Panel painted with a gradient from BackColor to BackColor2; GradientMode None paints
''' BackColor alone.
''' </summary>
Public Class CustomPanel
    Inherits Panel

    Private _BackColor2 As Color
    Private _GradientMode As LinearGradientMode = LinearGradientMode.None

    Public Sub New()
        ' ResizeRedraw repaints the whole panel on each resize, so the gradient stretches to the
        ' new size instead of leaving stale bands; the other two styles double-buffer the paint to
        ' avoid flicker.
        Me.SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Public Property BackColor2() As Color
        Get
            Return _BackColor2
        End Get
        Set(ByVal Value As Color)
            _BackColor2 = Value
            ' Repaints at once so the new colour shows without waiting for another redraw.
            Me.Invalidate()
        End Set
    End Property

    Public Property GradientMode() As LinearGradientMode
        Get
            Return _GradientMode
        End Get
        Set(ByVal Value As LinearGradientMode)
            _GradientMode = Value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' Paints plain BackColor when no gradient is chosen, no second colour is set, or the panel
        ' has no area, since a gradient brush cannot be built on an empty rectangle.
        If _GradientMode = LinearGradientMode.None OrElse _BackColor2.IsEmpty OrElse Me.Width = 0 OrElse Me.Height = 0 Then
            MyBase.OnPaintBackground(e)
            Return
        End If
        ' The brush is disposed after each paint; the cast turns the panel's mode into the drawing
        ' library's enum.
        Using b As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Me.BackColor, _BackColor2, CType(_GradientMode, Drawing2D.LinearGradientMode))
            e.Graphics.FillRectangle(b, Me.ClientRectangle)
        End Using
    End Sub
End Class

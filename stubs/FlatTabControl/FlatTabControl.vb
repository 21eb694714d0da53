' Stand-in for the third-party FlatTabControl: a TabControl drawn flat, whose myBackColor fills
' the strip behind the tabs and the tabs that are not selected. The screens use only myBackColor;
' everything else they touch (TabPages, SelectedIndex, Selecting ...) is the TabControl's own.
Namespace FlatTabControl

    Public Class FlatTabControl
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize

        Private mBackColor As Color = SystemColors.Control

        Public Sub New()
            DrawMode = TabDrawMode.OwnerDrawFixed
        End Sub

        Public Property myBackColor As Color
            Get
                Return mBackColor
            End Get
            Set(value As Color)
                mBackColor = value
                Invalidate()
            End Set
        End Property

        ' The selected tab takes its page's colour, the others myBackColor, so the chosen one
        ' stands out without a 3-D border.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            Dim page As TabPage = TabPages(e.Index)
            Dim selected As Boolean = (e.Index = SelectedIndex)
            Using back As New SolidBrush(If(selected, page.BackColor, mBackColor))
                e.Graphics.FillRectangle(back, e.Bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, page.Text, Font, e.Bounds, page.ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            MyBase.OnDrawItem(e)
        End Sub

        ' Designers wrap their initialisation in BeginInit/EndInit on the control; nothing to defer here.
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace

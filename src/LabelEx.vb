' A Label that draws its own one-pixel border after the normal paint. CustomBorderColor holds the
' color: while it equals the default gray, the themed visual-style border is drawn, otherwise a
' plain rectangle in that color. Changing the property triggers a repaint through WndProc.
Imports System.ComponentModel

Public Class LabelEx
    Inherits Label

    'WM_PAINTメッセージの定数
    Private Const WM_PAINT As Integer = &HF

    '枠線の色を保持する
    Private _CustomBorderColor As Color = Color.FromArgb(171, 173, 179)

    <Description("Labelの枠線の色を指定します。")>
    Public Property CustomBorderColor() As Color
        Get
            Return Me._CustomBorderColor
        End Get
        Set(ByVal value As Color)
            If Me._CustomBorderColor = value Then
                Return
            End If
            Me._CustomBorderColor = value
            ' Refresh repaints at once, so WndProc redraws the border in the new color.
            Me.Refresh()
        End Set
    End Property
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base paint runs first, so the border drawn afterwards sits on top of the label's
        ' content.
        MyBase.WndProc(m)

        If m.Msg = WM_PAINT Then
            ' Draws straight onto the control outside any Paint event; Width-1 and Height-1 keep
            ' the right and bottom edges inside the client area.
            Using g = Me.CreateGraphics()
                '色が標準以外に設定されている時は色を塗りなおす
                If Me._CustomBorderColor <> Color.FromArgb(171, 173, 179) Then
                    '枠線の色を変更して描画する
                    Using borderPen As New Pen(Me._CustomBorderColor)
                        '枠線を描画する
                        g.DrawRectangle(
                            borderPen, 0, 0, Me.Width - 1, Me.Height - 1)
                    End Using
                Else
                    '枠線を描画する
                    ControlPaint.DrawVisualStyleBorder(
                        g, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                End If
            End Using
        End If
    End Sub
End Class

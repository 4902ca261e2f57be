' Stand-in for the VbPowerPack library (BlendPanel, NotificationWindow), which no registry serves
' here. Only the members that LiveBox AutoReboot calls, as plain Windows Forms code.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace VbPowerPack

    Public Enum BlendStyle
        Vertical
    End Enum

    Public Enum NotificationShowStyle
        SlideAndFade
    End Enum

    ''' <summary>A two-colour gradient, from Color1 at the top to Color2 at the bottom.</summary>
    Public Class BlendFill
        Public ReadOnly Style As BlendStyle
        Public ReadOnly Color1, Color2 As Color

        Public Sub New(ByVal style As BlendStyle, ByVal color1 As Color, ByVal color2 As Color)
            Me.Style = style
            Me.Color1 = color1
            Me.Color2 = color2
        End Sub
    End Class

    ''' <summary>A panel that paints its Blend behind its controls.</summary>
    Public Class BlendPanel
        Inherits Panel

        Private _blend As BlendFill

        Public Property Blend As BlendFill
            Get
                Return _blend
            End Get
            Set(ByVal value As BlendFill)
                _blend = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            If _blend Is Nothing OrElse Width = 0 OrElse Height = 0 Then
                MyBase.OnPaintBackground(e)
                Return
            End If
            Using brush As New LinearGradientBrush(ClientRectangle, _blend.Color1, _blend.Color2, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' Notify shows a small top-most window at the bottom right of the screen, which closes by
    ''' itself after DefaultTimeout milliseconds. A click on it raises Click. The text is always
    ''' plain and the window simply appears: TextIsHyperLink and ShowStyle are only kept.
    ''' </summary>
    Public Class NotificationWindow
        Inherits Component

        Public Event Click As EventHandler

        Public Property CloseButton As Boolean
        Public Property CornerImage As Image
        Public Property Blend As BlendFill
        Public Property ImageTransparentColor As Color
        Public Property TextIsHyperLink As Boolean
        Public Property DefaultTimeout As Integer
        Public Property ShowStyle As NotificationShowStyle

        Public Sub Notify(ByVal text As String)
            Dim popup As New Form
            popup.FormBorderStyle = FormBorderStyle.None
            popup.ShowInTaskbar = False
            popup.TopMost = True
            popup.StartPosition = FormStartPosition.Manual
            popup.Size = New Size(240, 96)
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            popup.Location = New Point(area.Right - popup.Width - 8, area.Bottom - popup.Height - 8)

            Dim back As New BlendPanel
            back.Dock = DockStyle.Fill
            back.Blend = Blend
            popup.Controls.Add(back)

            If CornerImage IsNot Nothing Then
                Dim corner As New Bitmap(CornerImage)
                corner.MakeTransparent(ImageTransparentColor)
                Dim picture As New PictureBox
                picture.Image = corner
                picture.BackColor = Color.Transparent
                picture.SetBounds(4, 4, corner.Width, corner.Height)
                back.Controls.Add(picture)
                AddHandler picture.Click, AddressOf OnPopupClick
            End If

            Dim label As New Label
            label.Text = text
            label.BackColor = Color.Transparent
            label.SetBounds(40, 4, popup.Width - 64, popup.Height - 8)
            back.Controls.Add(label)
            AddHandler label.Click, AddressOf OnPopupClick
            AddHandler back.Click, AddressOf OnPopupClick

            If CloseButton Then
                Dim closer As New Label
                closer.Text = "X"
                closer.BorderStyle = BorderStyle.FixedSingle
                closer.TextAlign = ContentAlignment.MiddleCenter
                closer.SetBounds(popup.Width - 24, 4, 20, 20)
                back.Controls.Add(closer)
                AddHandler closer.Click, Sub() popup.Close()
            End If

            Dim timer As New Timer
            timer.Interval = DefaultTimeout
            AddHandler timer.Tick, Sub()
                                       timer.Dispose()
                                       popup.Close()
                                   End Sub
            timer.Start()
            popup.Show()
        End Sub

        Private Sub OnPopupClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub
    End Class

End Namespace

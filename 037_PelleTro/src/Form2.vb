' Paints the form with a diagonal blue gradient. On the first form paint, it routes four buttons'
' Paint events to one handler that draws a teal gradient over each button.
Imports System.Drawing.Drawing2D
Public Class Form2
    ''' <summary>
    ''' Set after the first form paint so the button handlers are added only once; otherwise each
    ''' repaint would stack another handler on each button.
    ''' </summary>
    Private buttonPaintHooked As Boolean

    Private Sub Button1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Build a gradient on a button
        Dim b As Button = CType(sender, Button)
        Dim r As Rectangle
        Dim g As System.Drawing.Graphics
        Dim lgb As LinearGradientBrush
        ' Starts at 0,0 because the button's Graphics uses its own client coordinates.
        r = New Rectangle(0, 0, b.Width, b.Height)
        g = e.Graphics
        lgb = New LinearGradientBrush(r, _
           Color.FromArgb(11, 101, 155), _
           Color.FromArgb(0, 122, 130), -11)
        g.FillRectangle(lgb, r)
        lgb.Dispose()
        b.Text = "yyyyy"
        b.BackColor = Color.Transparent
        b.ForeColor = Color.White
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Form2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim r As Rectangle
        Dim g As Graphics
        ' The Base Gradient Brush
        Dim lgb As LinearGradientBrush
        r = Me.ClientRectangle
        g = e.Graphics
        ' The brush spans the full client area but only the clip is filled, so partial repaints
        ' match the whole gradient.
        lgb = New LinearGradientBrush(r, Color.FromArgb(17, 102, 161), _
           Color.FromArgb(0, 150, 255), -37)
        g.FillRectangle(lgb, e.ClipRectangle)
        lgb.Dispose()
        If Not buttonPaintHooked Then
            AddHandler Button1.Paint, AddressOf Button1_Paint
            AddHandler Button2.Paint, AddressOf Button1_Paint
            AddHandler Button3.Paint, AddressOf Button1_Paint
            AddHandler Button4.Paint, AddressOf Button1_Paint
            buttonPaintHooked = True
        End If

    End Sub
End Class

' Der Kessel mit einer Null: jedes Fach in seiner Farbe mit seiner Zahl, innen, wie oft sie fiel.
Public Class RouletteScheibe
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The pockets in wheel order, clockwise from 0 at the top; its 37 entries make each pocket 360
    ''' / 37, about 9.73 degrees, wide.
    ''' </summary>
    Private Shared ReadOnly Kessel() As Integer = {0, 32, 15, 19, 4, 21, 2, 25, 17, 34, 6, 27, 13, 36, 11, 30, 8, 23, 10, 5, 24, 16, 33, 1, 20, 14, 31, 9, 22, 18, 29, 7, 28, 12, 35, 3, 26}
    ''' <summary>
    ''' Upper bound 36 gives 37 slots, one count for each number 0 to 36.
    ''' </summary>
    Private Anzahl(36) As Integer

    Public Sub New()
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
    End Sub

    Public Sub UpdateFeld(ByVal Permanenz As List(Of Integer))
        ' Cleared first, so each call counts only the list passed in; numbers outside 0 to 36 are
        ' skipped rather than counted.
        Array.Clear(Anzahl, 0, Anzahl.Length)
        For Each Zahl As Integer In Permanenz
            If Zahl >= 0 AndAlso Zahl <= 36 Then Anzahl(Zahl) += 1
        Next
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        ' The radius comes from the shorter side less a 6 pixel margin; if it would be under 10,
        ' nothing but the base painting is drawn.
        Dim r As Single = Math.Min(Me.ClientSize.Width, Me.ClientSize.Height) / 2.0F - 6
        If r < 10 Then Return
        Dim m As New PointF(Me.ClientSize.Width / 2.0F, Me.ClientSize.Height / 2.0F)
        Dim Fach As Single = 360.0F / Kessel.Length
        Dim Mitte As New StringFormat()
        Mitte.Alignment = StringAlignment.Center
        Mitte.LineAlignment = StringAlignment.Center
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        For i As Integer = 0 To Kessel.Length - 1
            ' GDI+ angles run clockwise from the positive x axis, so -90 is the top; pocket i is
            ' centred on i * Fach - 90, e.g. pocket 0 spans about -94.9 to -85.1 degrees.
            Dim Anfang As Single = -90 - Fach / 2 + i * Fach
            Using b As New SolidBrush(Permanzeige.Farbe(Kessel(i)))
                g.FillPie(b, m.X - r, m.Y - r, 2 * r, 2 * r, Anfang, Fach)
            End Using
            g.DrawPie(Pens.White, m.X - r, m.Y - r, 2 * r, 2 * r, Anfang, Fach)
        Next
        ' The white disc covers the inner 78 percent of every slice, leaving only a coloured ring.
        Dim ri As Single = r * 0.78F
        g.FillEllipse(Brushes.White, m.X - ri, m.Y - ri, 2 * ri, 2 * ri)
        g.DrawEllipse(Pens.Gray, m.X - ri, m.Y - ri, 2 * ri, 2 * ri)

        ' Pocket numbers sit at 89 percent of the radius, on the ring; counts sit at 66 percent,
        ' inside the white disc, both on the pocket's centre angle.
        Dim rz As Single = r * 0.89F
        Dim ra As Single = r * 0.66F
        For i As Integer = 0 To Kessel.Length - 1
            Dim w As Double = (i * Fach - 90) * Math.PI / 180
            g.DrawString(Kessel(i).ToString, Me.Font, Brushes.White, CSng(m.X + rz * Math.Cos(w)), CSng(m.Y + rz * Math.Sin(w)), Mitte)
            ' The count is looked up by the pocket's number, not by its position i.
            g.DrawString(Anzahl(Kessel(i)).ToString, Me.Font, Brushes.Black, CSng(m.X + ra * Math.Cos(w)), CSng(m.Y + ra * Math.Sin(w)), Mitte)
        Next
    End Sub

End Class

' Die Permanenz: eine Zeile je Coup, die aelteste Zahl oben, schwarz links, Zero in der Mitte, rot rechts.
Public Class Permanzeige
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Read afresh on every paint; element i is drawn in row i, so index 0 is the top row.
    ''' </summary>
    Public Aktpermanenz As List(Of Integer) = New List(Of Integer)
    Public ShowNumbers As Boolean = True

    Private Const Zeile As Integer = 18
    Private Const Spalte As Integer = 34

    ''' <summary>
    ''' Any number that is neither 0 nor in this table comes out black in Farbe, including values
    ''' outside 0 to 36 such as 37 or -1.
    ''' </summary>
    Private Shared ReadOnly RoteZahlen() As Integer = {1, 3, 5, 7, 9, 12, 14, 16, 18, 19, 21, 23, 25, 27, 30, 32, 34, 36}

    ' Die Farbe einer Zahl, fuer die Permanenz und die Scheibe.
    Friend Shared Function Farbe(ByVal Zahl As Integer) As Color
        If Zahl = 0 Then Return Color.Green
        If Array.IndexOf(RoteZahlen, Zahl) >= 0 Then Return Color.Red
        Return Color.Black
    End Function

    Public Sub New()
        Me.DoubleBuffered = True
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim Hoehe As New Size(0, Aktpermanenz.Count * Zeile + 4)
        ' The scroll area grows with the spins, e.g. 3 spins give 3 * 18 + 4 = 58 pixels; it is
        ' compared first so it is assigned only when the count has changed.
        If Me.AutoScrollMinSize <> Hoehe Then Me.AutoScrollMinSize = Hoehe
        ' AutoScrollPosition is negative once scrolled down, so this moves every row up by the
        ' scrolled amount.
        e.Graphics.TranslateTransform(Me.AutoScrollPosition.X, Me.AutoScrollPosition.Y)

        Dim Mitte As New StringFormat()
        Mitte.Alignment = StringAlignment.Center
        Mitte.LineAlignment = StringAlignment.Center
        For i As Integer = 0 To Aktpermanenz.Count - 1
            Dim Zahl As Integer = Aktpermanenz(i)
            Dim c As Color = Farbe(Zahl)
            ' Black goes to column 0, zero to column 1 and red to column 2.
            Dim Sp As Integer = If(c = Color.Black, 0, If(c = Color.Green, 1, 2))
            ' For example, a red spin in row 2 gets x = 10 + 2 * 34 = 78, y = 2 + 2 * 18 = 38 and
            ' a 30 by 16 box.
            Dim Feld As New Rectangle(10 + Sp * Spalte, 2 + i * Zeile, Spalte - 4, Zeile - 2)
            Using b As New SolidBrush(c)
                e.Graphics.FillRectangle(b, Feld)
            End Using
            If ShowNumbers Then e.Graphics.DrawString(Zahl.ToString, Me.Font, Brushes.White, Feld, Mitte)
        Next
    End Sub

End Class

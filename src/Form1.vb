' Downloads a list of integers for a selected table and day from a web log export and passes it to
' two display controls. TrackBar1 picks the table and TrackBar2 picks how many days back to go,
' and CalcAktTag keeps the AktTag field in step with the second slider. Button1 runs Readall,
' which fills the URL placeholders, fetches the page through GetSeite and parses the first
' parenthesised, comma-separated list into the shared Aktpermanenz field. Button1 then copies that
' list into Permanzeige1 and hands it to RouletteScheibe1.
Partial Public Class Form1
    Dim AktTag As Date = Now
    Dim Aktpermanenz As List(Of Integer) = New List(Of Integer) ' Aktuelle Permanenz Liste
    Dim Stag As String ' String Startdatum 


    Private Sub CalcAktTag()

        ' Steps back TrackBar2.Value whole days from the current moment, so a value of 3 gives
        ' three days ago. The time of day is kept, but Readall only uses the date parts.
        AktTag = Now.Subtract(New TimeSpan(TrackBar2.Value, 0, 0, 0))
        lbl_day.Text = AktTag.ToShortDateString()

    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        'Alles in Value_Change
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
        lbl_tisch.Text = "Table Nr: " & TrackBar1.Value
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_tisch.Text = "Table Nr: " & TrackBar1.Value
        CalcAktTag()

    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        CalcAktTag()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' Both lists are cleared first so that a failed read leaves both displays empty rather
        ' than showing the previous day's numbers.
        Aktpermanenz.Clear()
        Me.Permanzeige1.Aktpermanenz.Clear()

        Readall()
        ' The numbers are copied in after Readall has finished, and Invalidate forces a repaint
        ' with the new data.
        Me.Permanzeige1.Aktpermanenz.AddRange(Aktpermanenz.ToArray)
        Me.Permanzeige1.Invalidate()

        Me.RouletteScheibe1.UpdateFeld(Aktpermanenz)

    End Sub

    Private Sub Permanzeige1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Permanzeige1.Paint

    End Sub

    Private Function GetSeite(ByVal URL As String) As String

        Dim HTML As String

        Try

            Dim request As Net.HttpWebRequest = Net.WebRequest.Create(URL)
            ' Any failure while connecting or reading shows a message and returns "ERROR". That
            ' text has no parentheses, so Readall's parsing then fails and empties the list.
            Dim response As Net.HttpWebResponse = request.GetResponse()
            Dim oResponseStream As IO.Stream = response.GetResponseStream()
            Dim enc As System.Text.Encoding = System.Text.Encoding.Default
            Dim sr As IO.StreamReader = New IO.StreamReader(oResponseStream, enc)

            HTML = sr.ReadToEnd()
            sr.Close()
            response.Close()

        Catch ex As Exception
            MsgBox("Fehler beim Lesen des Permanenuservers")
            HTML = "ERROR"

        End Try
        Return HTML

    End Function

    Private Sub Readall()

        Dim URL As String = "http://jackpot.bosscasinos.com/logexport/logexport.asp?casino=clb&idtable=11000AAA&namevar=ron&timebegin=STTAG&timeend=ETAG&novaluemax=20000&gmtoffset=-2"

        ' Notwendige Variablen definieren
        Dim ht, s, str1 As String
        Dim anf, ende As Integer
        Dim e As Exception
        Dim ETag As Date
        Dim Tisch As String

        ' Kalendarblatt einlesen 

        Tisch = TrackBar1.Value.ToString
        ' Pads single-digit tables so that the value 7 replaces AAA as "07".
        If Tisch.Length = 1 Then Tisch = "0" & Tisch

        ht = URL.Replace("AAA", Tisch)
        ' Builds the start date as year-month-day with zero-padded month and day, and keeps it in
        ' the Stag field.
        Stag = AktTag.Date.Year & "-" & AktTag.Month.ToString("00") & "-" & AktTag.Day.ToString("00")

        ' The end date is the following day. DateAdd carries the date over month and year
        ' boundaries.
        ETag = DateAdd(DateInterval.Day, 1, AktTag)

        str1 = ETag.Year.ToString & "-" & ETag.Month.ToString("00") & "-" & ETag.Day.ToString("00")

        ht = ht.Replace("STTAG", Stag)
        ht = ht.Replace("ETAG", str1)

        s = GetSeite(ht)


        Aktpermanenz.Clear()


        ' den gelesenen String "s" in vector "Aktpermanenz" umwandeln
        ' String ist: 1, 2, 3, 4, 5, ...

        anf = s.IndexOf("(")
        ' If no "(" is found, IndexOf gives -1, so the whole string is kept. The missing ")" then
        ' makes Substring throw inside the Try block.
        str1 = s.Substring(anf + 1)
        ende = str1.IndexOf(")")
        Try
            Dim stringsst As ArrayList = New ArrayList
            str1 = str1.Substring(0, (ende - 1))
            ' Removes double quotes so that pieces such as "5" can convert to integers.
            str1 = str1.Replace("""", "")
            stringsst.AddRange(str1.Split(","))
            ' Hier hinzufügen der Zahl

            For anf = 0 To stringsst.Count - 1 Step 1
                ' Each piece is converted to Integer implicitly. A piece that does not convert
                ' throws, and the catch then empties the list.
                Aktpermanenz.Add(stringsst.Item(anf))
            Next
            ' Jetzt noch eiunmalk umgekehrt mit der ältesten Zahl anfangen

            Aktpermanenz.Reverse()


        Catch e
            ' On any parse failure, the list is left empty and a beep signals the error.
            Aktpermanenz.Clear()
            Beep()
        End Try


    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Toggles number labels in the display and forces it to redraw.
        Me.Permanzeige1.ShowNumbers = CheckBox1.Checked
        Me.Permanzeige1.Invalidate()

    End Sub

    Private Sub Analyse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analyse1.Click

        ' Opens the page in the system's default handler for the link.
        Process.Start("Http://www.permanenz-portal.example/iindex?site=perm")

    End Sub

    Private Sub Analyse1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analyse1.Load

    End Sub

    Private Sub Analyse1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Analyse1.MouseEnter
        ' This handler and MouseLeave form a hover effect: a hand cursor and a darker background
        ' while the pointer is over Analyse1.
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Analyse1.BackColor = Color.Gainsboro

    End Sub

    Private Sub Analyse1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Analyse1.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Analyse1.BackColor = Color.WhiteSmoke
    End Sub
End Class

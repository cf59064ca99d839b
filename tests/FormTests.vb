' The jobs through a real Form1, and the drawing of the permanence view and the wheel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests share the process-wide WebRequest.DefaultWebProxy and real forms, which is why
''' parallel test runs are switched off above.
''' </summary>
Public Class FormTests

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        ' The search covers nested children and takes the first match; if no control has the name,
        ' indexing the empty result throws.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ' Raises a protected OnXxx event method, as a user's action does.
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String)
        ' Only protected or other non-public instance methods taking a single EventArgs can be
        ' raised this way.
        c.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Zeige() As Form1
        Dim f As New Form1()
        ' Showing the form creates its handle and raises its Load event before any assert runs.
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub StartShowsTableOneAndToday()
        Using f As Form1 = Zeige()
            Assert.Equal("CasinoClub-Permanenz-Reader", f.Text)
            Assert.NotNull(f.Icon)
            Assert.Equal("Table Nr: 1", Find(Of Label)(f, "lbl_tisch").Text)
            Assert.Equal(Now.ToShortDateString(), Find(Of Label)(f, "lbl_day").Text)
            Assert.NotNull(Find(Of analyse)(f, "Analyse1").BackgroundImage)
        End Using
    End Sub

    <Fact>
    Public Sub TableSliderShowsTable()
        Using f As Form1 = Zeige()
            ' Setting Value from code raises ValueChanged, so the label is expected to follow
            ' without a user action.
            Find(Of TrackBar)(f, "TrackBar1").Value = 42
            Assert.Equal("Table Nr: 42", Find(Of Label)(f, "lbl_tisch").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DaySliderShowsDateDaysBack()
        Using f As Form1 = Zeige()
            Dim tb As TrackBar = Find(Of TrackBar)(f, "TrackBar2")
            tb.Value = 40
            ' The Scroll event fires only on user interaction, not when Value is set from code, so
            ' it is raised by hand.
            Raise(tb, "OnScroll")
            Assert.Equal(Now.AddDays(-40).ToShortDateString(), Find(Of Label)(f, "lbl_day").Text)
        End Using
    End Sub

    <Fact>
    Public Sub HoverOverLogoPanel()
        Using f As Form1 = Zeige()
            Dim logo As analyse = Find(Of analyse)(f, "Analyse1")
            Raise(logo, "OnMouseEnter")
            Assert.Equal(Cursors.Hand, f.Cursor)
            Assert.Equal(Color.Gainsboro, logo.BackColor)
            Raise(logo, "OnMouseLeave")
            Assert.Equal(Cursors.Default, f.Cursor)
            Assert.Equal(Color.WhiteSmoke, logo.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub CheckboxSwitchesNumbers()
        Using f As Form1 = Zeige()
            Dim box As CheckBox = Find(Of CheckBox)(f, "CheckBox1")
            Dim view As Permanzeige = Find(Of Permanzeige)(f, "Permanzeige1")
            box.Checked = False
            Assert.False(view.ShowNumbers)
            box.Checked = True
            Assert.True(view.ShowNumbers)
        End Using
    End Sub

    ' Table 7, two days back, "Ladem" against a loopback listener as the proxy; returns the query it was sent.
    Private Shared Function Lade(ByVal f As Form1, ByVal antwort As String) As Specialized.NameValueCollection
        ' Port 0 lets the system choose a free port; the listener is stopped again so HttpListener
        ' can bind that port.
        Dim frei As New Sockets.TcpListener(IPAddress.Loopback, 0)
        frei.Start()
        Dim port As Integer = CType(frei.LocalEndpoint, IPEndPoint).Port
        frei.Stop()
        Using server As New HttpListener()
            server.Prefixes.Add("http://*:" & port & "/")
            server.Start()
            Dim anfrage As Specialized.NameValueCollection = Nothing
            ' The server answers exactly one request on another thread while the test thread
            ' clicks; it records the query and replies with antwort unchanged.
            Dim t = Threading.Tasks.Task.Run(
                Sub()
                    Dim ctx As HttpListenerContext = server.GetContext()
                    anfrage = ctx.Request.QueryString
                    Dim b() As Byte = Text.Encoding.ASCII.GetBytes(antwort)
                    ctx.Response.OutputStream.Write(b, 0, b.Length)
                    ctx.Response.Close()
                End Sub)
            ' With this proxy, the form's request reaches the loopback listener whatever host it
            ' names.
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
            Find(Of TrackBar)(f, "TrackBar1").Value = 7
            Dim tag As TrackBar = Find(Of TrackBar)(f, "TrackBar2")
            tag.Value = 2
            Raise(tag, "OnScroll")
            Find(Of Button)(f, "Button1").PerformClick()
            ' Waits for that single request; if the form never sends one, the test blocks here.
            t.Wait()
            Return anfrage
        End Using
    End Function

    <Fact>
    Public Sub LoadAsksForTableAndDayAndShowsOldestFirst()
        Using f As Form1 = Zeige()
            Dim q = Lade(f, "ron=new Array(""5"",""0"",""32"");")
            ' Table 7 appears in the query as "1100007".
            Assert.Equal("1100007", q("idtable"))
            ' Two days back asks for the span from that day to the next one.
            Assert.Equal(Now.AddDays(-2).ToString("yyyy-MM-dd"), q("timebegin"))
            Assert.Equal(Now.AddDays(-1).ToString("yyyy-MM-dd"), q("timeend"))
            ' The reply lists 5, 0, 32 and the view holds them reversed, so the last one listed is
            ' shown in the top row.
            Assert.Equal({32, 0, 5}, Find(Of Permanzeige)(f, "Permanzeige1").Aktpermanenz)
        End Using
    End Sub

    <Fact>
    Public Sub AnswerWithoutListLeavesViewEmpty()
        Using f As Form1 = Zeige()
            ' A reply with no array literal in it.
            Lade(f, "keine Daten")
            Assert.Empty(Find(Of Permanzeige)(f, "Permanzeige1").Aktpermanenz)
        End Using
    End Sub

    Private Shared Function Bild(ByVal c As Control) As Bitmap
        ' DrawToBitmap renders the control even though it sits on no shown form.
        Dim b As New Bitmap(c.Width, c.Height)
        c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
        Return b
    End Function

    <Fact>
    Public Sub Permanzeige_DrawsEachSpinInItsColumnAndColour_NumbersOnlyWhenShown()
        Dim view As New Permanzeige With {.Size = New Size(200, 100), .BackColor = Color.WhiteSmoke}
        ' With no spins, the spot where the first box would go still shows the background.
        Assert.Equal(Color.WhiteSmoke.ToArgb(), Bild(view).GetPixel(12, 4).ToArgb())
        view.Aktpermanenz.AddRange({20, 0, 1})
        Dim b As Bitmap = Bild(view)
        ' Traced through OnPaint: 20 is black in row 0, column 0 (box from x 10, y 2); 0 is green
        ' in row 1, column 1 (from x 44, y 20); 1 is red in row 2, column 2 (from x 78, y 38).
        Assert.Equal(Color.Black.ToArgb(), b.GetPixel(12, 4).ToArgb())
        Assert.Equal(Color.Green.ToArgb(), b.GetPixel(46, 22).ToArgb())
        Assert.Equal(Color.Red.ToArgb(), b.GetPixel(80, 40).ToArgb())
        ' The number is written in white inside the first box only while ShowNumbers is on.
        Dim weiss = Function(x As Bitmap) Enumerable.Range(10, 30).Any(Function(px) Enumerable.Range(2, 16).Any(Function(py) x.GetPixel(px, py).R > 128))
        Assert.True(weiss(b))
        view.ShowNumbers = False
        Assert.False(weiss(Bild(view)))
    End Sub

    Private Shared Function Unterschiede(ByVal a As Bitmap, ByVal b As Bitmap) As List(Of Point)
        Dim liste As New List(Of Point)
        For x As Integer = 0 To a.Width - 1
            For y As Integer = 0 To a.Height - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then liste.Add(New Point(x, y))
            Next
        Next
        Return liste
    End Function

    <Fact>
    Public Sub RouletteScheibe_ShowsCountsInTheirPocket_AndEachLoadCountsAnew()
        Dim rad As New RouletteScheibe With {.Size = New Size(300, 300)}
        ' The reference image has every count at 0.
        rad.UpdateFeld(New List(Of Integer))
        Dim leer As Bitmap = Bild(rad)
        ' Two 17s change only the count text in the pocket of 17, from 0 to 2.
        rad.UpdateFeld(New List(Of Integer)({17, 17}))
        Dim diff As List(Of Point) = Unterschiede(leer, Bild(rad))
        Assert.NotEmpty(diff)
        ' 17 is the ninth pocket clockwise from 0 at the top.
        Dim winkel As Double = Math.Atan2(diff.Average(Function(p) p.Y - 150), diff.Average(Function(p) p.X - 150)) * 180 / Math.PI
        Assert.InRange(winkel, 8 * 360 / 37 - 90 - 4, 8 * 360 / 37 - 90 + 4)
        ' Loading an empty list again restores the reference image pixel for pixel, which shows
        ' that UpdateFeld counts from scratch.
        rad.UpdateFeld(New List(Of Integer))
        Assert.Empty(Unterschiede(leer, Bild(rad)))
    End Sub

End Class

' Stand-in for the casino's log export server (logexport.asp), which can't be reached here.
' Start: mono LogExport.exe SPINLOG PORT. SPINLOG holds one spin a line, "idtable,yyyy-MM-dd HH:mm:ss,number"
' in GMT, and is read anew on each request. The program reaches this server through http_proxy.
Module LogExport

    Sub Main(ByVal args() As String)
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://*:" & args(1) & "/")
        listener.Start()
        Console.WriteLine("LogExport listening on port " & args(1))
        Do
            Dim ctx As Net.HttpListenerContext = listener.GetContext()
            Try
                Antworte(ctx, args(0))
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                ctx.Response.StatusCode = 400
            End Try
            ctx.Response.Close()
        Loop
    End Sub

    Private Sub Antworte(ByVal ctx As Net.HttpListenerContext, ByVal spinlog As String)
        If Not ctx.Request.Url.AbsolutePath.Equals("/logexport/logexport.asp", StringComparison.OrdinalIgnoreCase) Then
            ctx.Response.StatusCode = 404
            Return
        End If
        Dim q As Specialized.NameValueCollection = ctx.Request.QueryString
        Dim von As Date = Date.ParseExact(q("timebegin"), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
        Dim bis As Date = Date.ParseExact(q("timeend"), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
        Dim offset As Integer = CInt(q("gmtoffset"))
        Dim spins As New List(Of KeyValuePair(Of Date, String))
        For Each zeile As String In IO.File.ReadAllLines(spinlog)
            Dim teile() As String = zeile.Split(","c)
            If teile.Length <> 3 OrElse teile(0).Trim() <> q("idtable") Then Continue For
            Dim zeit As Date = Date.ParseExact(teile(1).Trim(), "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture).AddHours(offset)
            If zeit >= von AndAlso zeit < bis Then spins.Add(New KeyValuePair(Of Date, String)(zeit, """" & CInt(teile(2)) & """"))
        Next
        ' newest first, at most novaluemax of them
        Dim zahlen = spins.OrderByDescending(Function(s) s.Key).Take(CInt(q("novaluemax"))).Select(Function(s) s.Value)
        Dim body() As Byte = Text.Encoding.ASCII.GetBytes(q("namevar") & "=new Array(" & String.Join(",", zahlen) & ");")
        ctx.Response.ContentType = "text/javascript"
        ctx.Response.OutputStream.Write(body, 0, body.Length)
    End Sub

End Module

' Stand-in for the shared-sets web service that frmContentSearch queries (the real one can't be had).
' It listens on 127.0.0.1 only and answers the two requests the form makes, with the JSON the form
' parses, from the .stx and .csv sets it reads from a folder on every request:
'   ?action=searchAPI&searchText=T&searchPage=P  -> {"results":[{"id","name","count","source"}...],"pageCount":N}
'   ?action=downloadAPI&id=I                     -> {"results":[{"term","definition"}...]}
' A set matches when T is in its name or in one of its cards (any case). A card's question is its
' definition and its answer its term, as frmContentSearch adds them. .csv: question,answer per line.
Imports System.Xml

Public Module SetsService
    Public Const PageSize As Integer = 5

    Sub Main(ByVal args() As String)
        Dim folder As String = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sets"))
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 8087)
        Start(folder, port)
        Console.WriteLine("shared sets from " & folder & " on http://127.0.0.1:" & port & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Serves the sets of folder on http://127.0.0.1:port/ until the process ends.</summary>
    Public Function Start(ByVal folder As String, ByVal port As Integer) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim serveLoop As New Threading.Thread(
            Sub()
                While listener.IsListening
                    Dim context As HttpListenerContext
                    Try
                        context = listener.GetContext()
                    Catch ex As HttpListenerException
                        Exit While
                    End Try
                    Dim body As String
                    Try
                                Console.WriteLine(context.Request.Url.Query)
                body = Answer(folder, context.Request.QueryString).ToString(Newtonsoft.Json.Formatting.None)
                    Catch ex As Exception
                        context.Response.StatusCode = 400
                        body = ex.Message
                    End Try
                    Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(body)
                    context.Response.ContentType = "application/json; charset=utf-8"
                    context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                    context.Response.Close()
                End While
            End Sub)
        serveLoop.IsBackground = True
        serveLoop.Start()
        Return listener
    End Function

    Private Function Answer(ByVal folder As String, ByVal query As Specialized.NameValueCollection) As JObject
        Dim sets As List(Of String) = Directory.GetFiles(folder).Where(Function(f) f.EndsWith(".stx", StringComparison.OrdinalIgnoreCase) OrElse f.EndsWith(".csv", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(f) f, StringComparer.Ordinal).ToList()
        Select Case query("action")
            Case "searchAPI"
                Dim text As String = If(query("searchText"), String.Empty).ToLowerInvariant()
                Dim hits As New JArray
                For i As Integer = 0 To sets.Count - 1
                    Dim cards As List(Of String()) = ReadSet(sets(i))
                    Dim name As String = Path.GetFileNameWithoutExtension(sets(i))
                    If name.ToLowerInvariant().Contains(text) OrElse cards.Any(Function(c) (c(0) & vbLf & c(1)).ToLowerInvariant().Contains(text)) Then
                        hits.Add(New JObject(New JProperty("id", i + 1), New JProperty("name", name), New JProperty("count", cards.Count), New JProperty("source", Path.GetFileName(sets(i)))))
                    End If
                Next
                Dim page As Integer = CInt(query("searchPage"))
                Return New JObject(New JProperty("results", New JArray(hits.Skip((page - 1) * PageSize).Take(PageSize))),
                                   New JProperty("pageCount", (hits.Count + PageSize - 1) \ PageSize))
            Case "downloadAPI"
                Dim terms As New JArray
                For Each card As String() In ReadSet(sets(CInt(query("id")) - 1))
                    terms.Add(New JObject(New JProperty("term", card(1)), New JProperty("definition", card(0))))
                Next
                Return New JObject(New JProperty("results", terms))
        End Select
        Throw New ArgumentException("unknown action")
    End Function

    ''' <summary>The cards of a set as (question, answer): a .stx file's studyQuestion/axQ and answer, a .csv file's two columns.</summary>
    Public Function ReadSet(ByVal file As String) As List(Of String())
        Dim cards As New List(Of String())
        If file.EndsWith(".stx", StringComparison.OrdinalIgnoreCase) Then
            Dim doc As New XmlDocument
            doc.Load(file)
            For Each q As XmlNode In doc.SelectNodes("//studyQuestion")
                cards.Add({q("axQ")?.InnerText, q("answer")?.InnerText})
            Next
        Else
            Using parser As New FileIO.TextFieldParser(file)
                parser.SetDelimiters(",")
                While Not parser.EndOfData
                    Dim fields() As String = parser.ReadFields()
                    If fields.Length >= 2 Then cards.Add({fields(0), fields(1)})
                End While
            End Using
        End If
        Return cards
    End Function
End Module

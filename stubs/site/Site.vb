' Web-site stand-in for amazon.com, ebay.com and blog.example, servers that can't be reached here. The
' start script points http_proxy at it, so the browser engine's requests arrive in proxy form and the
' requested URL's host names the site. Each store has a search form with the ids the program fills and
' clicks, and a results page listing those of its items whose names hold the term. The update file's
' address answers with the text of the file named by the second argument. Logs one line a request.
Imports System.Net

Module Site
    ' host: search path, field name, the form's markup, its items
    ReadOnly Stores As New Dictionary(Of String, String()) From {
        {"ebay.com", {"/sch/i.html", "_nkw",
            "<input type=""text"" id=""gh-ac"" name=""_nkw""/><input type=""submit"" id=""gh-btn"" value=""Search""/>",
            "Brass desk lamp", "Vintage film camera", "Oak bookshelf", "Lamp shade, linen"}},
        {"amazon.com", {"/s", "field-keywords",
            "<input type=""text"" id=""twotabsearchtextbox"" name=""field-keywords""/><input type=""submit"" value=""Go""/>",
            "LED floor lamp", "Wireless mouse", "Coffee grinder", "Camera tripod"}}}

    Dim UpdateFile As String

    Sub Main(args As String())
        UpdateFile = args(1)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://+:" & args(0) & "/")
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim url = context.Request.Url
            Console.WriteLine("{0:HH:mm:ss} {1} {2}", Now, context.Request.HttpMethod, context.Request.RawUrl)
            Dim body = Page(url)
            If body Is Nothing Then context.Response.StatusCode = 404 : body = "Not found"
            Dim bytes = Text.Encoding.UTF8.GetBytes(body)
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Function Page(url As Uri) As String
        Dim store As String() = Nothing
        If url.AbsolutePath = "/EbayZon/Hafala/SqlUpdateEng.txt" Then Return IO.File.ReadAllText(UpdateFile)
        If url.Host = "blog.example" Then Return Html("blog.example", "<p>" & Escape(url.AbsolutePath) & "</p>")
        If Not Stores.TryGetValue(url.Host, store) Then Return Nothing
        Dim form = "<form action=""" & store(0) & """>" & store(2) & "</form>"
        Dim term = Web.HttpUtility.ParseQueryString(url.Query)(store(1))
        If url.AbsolutePath <> store(0) OrElse term Is Nothing Then Return Html(url.Host, form)
        Dim found = From item In store.Skip(3) Where item.IndexOf(term, StringComparison.OrdinalIgnoreCase) >= 0
                    Select "<li>" & Escape(item) & "</li>"
        Return Html("Results for " & Escape(term), form & "<ul>" & String.Concat(found) & "</ul>")
    End Function

    Function Html(title As String, body As String) As String
        Return "<html><head><title>" & title & "</title></head><body><h1>" & title & "</h1>" & body & "</body></html>"
    End Function

    Function Escape(text As String) As String
        Return System.Security.SecurityElement.Escape(text)
    End Function
End Module

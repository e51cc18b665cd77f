' Stand-in for Tumblr's read API and image server, reached as a proxy on 127.0.0.1.
' FOLDER holds one subfolder per blog, each with the blog's images.
' Usage: TumblrStub PORT FOLDER
Public Module Program

   Sub Main(ByVal args As String())
      Serve(CInt(args(0)), args(1))
   End Sub

   Public Sub Serve(ByVal port As Integer, ByVal folder As String)

      Dim listener As New Net.HttpListener()
      listener.Prefixes.Add("http://*:" & port & "/")
      listener.Start()
      Console.WriteLine("Tumblr stand-in on port " & port & ", blogs in " & folder)

      Do
         Dim context As Net.HttpListenerContext = listener.GetContext()
         Try
            Answer(context, folder)
         Catch ex As Exception
            context.Response.StatusCode = 500
         End Try
         context.Response.Close()
      Loop

   End Sub

   Private Sub Answer(ByVal context As Net.HttpListenerContext, ByVal folder As String)

      Dim url As Uri = context.Request.Url
      Dim blog As String = IO.Path.Combine(folder, url.Host.Split("."c)(0))
      Dim body As Byte()

      If Not url.Host.EndsWith(".tumblr.com") OrElse Not IO.Directory.Exists(blog) Then
         context.Response.StatusCode = 404
         Return
      End If

      If url.AbsolutePath = "/api/read" Then

         ' One photo post per image, newest first, from start on and at most num of them.
         Dim query As Specialized.NameValueCollection = context.Request.QueryString
         Dim images = New IO.DirectoryInfo(blog).GetFiles() _
            .OrderByDescending(Function(image) image.LastWriteTimeUtc) _
            .Skip(CInt(query("start"))).Take(CInt(query("num")))

         Dim xml As XElement = <tumblr><posts><%= From image In images Select _
            <post type="photo"><photo-url><%= "http://" & url.Host & "/" & image.Name %></photo-url></post> %></posts></tumblr>
         context.Response.ContentType = "text/xml"
         body = Text.Encoding.UTF8.GetBytes(xml.ToString())

      Else

         Dim image As String = IO.Path.Combine(blog, IO.Path.GetFileName(url.LocalPath))
         If Not IO.File.Exists(image) Then
            context.Response.StatusCode = 404
            Return
         End If
         body = IO.File.ReadAllBytes(image)

      End If

      context.Response.OutputStream.Write(body, 0, body.Length)

   End Sub

End Module

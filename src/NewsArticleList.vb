' Builds a list of news articles by reading an HTML page line by line, and keeps them in a binary
' cache file in a "cache" folder under the application directory. LoadNewsAsync runs LoadNews on a
' background task. LoadNews reads the cache through LoadData, parses the article cards, merges
' them with the cached set into Articles and writes the result back with SaveAllData. A child task
' then runs LoadComplete, which moves to the UI thread and adds one control per article to the
' panel. Articles is shared state that LoadNews replaces and LoadComplete reads, so LoadComplete
' depends on running after LoadNews.
Imports System.IO
Imports System.Net
Imports System.Web
Imports Newtonsoft.Json
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

Public Class NewsArticleList
  ''' <summary>
  ''' Keyed by article Id, which is the card link with "/threads/" removed. It stays Nothing until
  ''' LoadNews assigns it.
  ''' </summary>
  Public Articles As Dictionary(Of String, NewsArticle)
  Public Sub New()
    InitializeComponent()
  End Sub
  Public Sub SaveAllData()
    ' A nonzero count converts to True, so an empty dictionary writes nothing and leaves any
    ' existing cache file unchanged.
    If Articles.Count Then
      Dim bf As New BinaryFormatter
      Dim ms As New MemoryStream
      ' Serializing into memory first means the file is opened, and truncated by FileMode.Create,
      ' only after serialization has succeeded.
      bf.Serialize(ms, Articles)
      ' File.Open does not create missing folders, so the cache folder is created first.
      If Not Directory.Exists(IO.Path.Combine(My.Application.Info.DirectoryPath, "cache")) Then
        Directory.CreateDirectory(IO.Path.Combine(My.Application.Info.DirectoryPath, "cache"))
      End If
      Using bw As New BinaryWriter(File.Open(IO.Path.Combine(My.Application.Info.DirectoryPath, "cache\news.dat"), FileMode.Create))
        bw.Write(ms.ToArray)
      End Using
    End If
  End Sub
  ''' <summary>
  ''' Returns an empty dictionary when no cache file exists, so callers can call ContainsKey and
  ''' enumerate the result without a null check.
  ''' </summary>
  Public Shared Function LoadData() As Dictionary(Of String, NewsArticle)
    Dim filepath = IO.Path.Combine(My.Application.Info.DirectoryPath, "cache\news.dat")

    If File.Exists(filepath) Then
      Dim bf As New BinaryFormatter
      ' The binder is consulted for each type named in the stream. An unlisted type raises
      ' SerializationException, which reaches the Catch in LoadNews.
      bf.Binder = New NewsCacheBinder
      Using br As New BinaryReader(File.Open(filepath, FileMode.Open))
        LoadData = bf.Deserialize(br.BaseStream)
      End Using
    Else
      LoadData = New Dictionary(Of String, NewsArticle)
    End If
  End Function
  Private NotInheritable Class NewsCacheBinder
    Inherits SerializationBinder
    Public Overrides Function BindToType(assemblyName As String, typeName As String) As System.Type
      Dim t = System.Type.GetType(typeName & ", " & assemblyName)
      If t Is Nothing OrElse Not IsAllowed(t) Then
        Throw New SerializationException("Unexpected type in news cache: " & typeName)
      End If
      Return t
    End Function
    ''' <summary>
    ''' Works recursively. For example, Dictionary(Of String, NewsArticle) passes because String and
    ''' NewsArticle pass and its definition is a System.Collections.Generic type. Tags() passes
    ''' through its String element type.
    ''' </summary>
    Private Shared Function IsAllowed(t As System.Type) As Boolean
      If t.IsArray Then Return IsAllowed(t.GetElementType())
      If t.IsGenericType Then
        For Each arg In t.GetGenericArguments()
          If Not IsAllowed(arg) Then Return False
        Next
        Dim def = t.GetGenericTypeDefinition()
        ' The generic definition must come from the assembly that defines Object and must be in
        ' that namespace.
        Return def.Assembly Is GetType(Object).Assembly AndAlso def.Namespace = "System.Collections.Generic"
      End If
      Return t.IsPrimitive OrElse t Is GetType(String) OrElse t Is GetType(Uri) OrElse t Is GetType(Bitmap) OrElse t Is GetType(NewsArticle)
    End Function
  End Class
  Public Sub LoadNewsAsync()
    Task.Factory.StartNew(Sub()
                            LoadNews()
                            ' AttachedToParent keeps the outer task incomplete until LoadComplete
                            ' has run. Because the child is started after LoadNews returns, it
                            ' also runs when LoadNews has caught an error.
                            Task.Factory.StartNew(AddressOf LoadComplete, TaskCreationOptions.AttachedToParent)
                          End Sub)
  End Sub
  
  Private Sub LoadComplete()
    ' Invoke runs the block on the thread that owns the form's controls, because this method is
    ' reached from a background task.
    Me.Invoke(Sub()
                FlowLayoutPanel1.SuspendLayout()
                For Each art In Articles
                  ' Subtracting 4 from the panel width accounts for the left and right margins of
                  ' 2 each.
                  FlowLayoutPanel1.Controls.Add(New PokeDex_NewsArticle(art.Value) With {.Margin = New Padding(2, 2, 2, 25), .Width = FlowLayoutPanel1.Width - 4, .ForeColor = FlowLayoutPanel1.ForeColor, .BackColor = FlowLayoutPanel1.BackColor})
                Next
                FlowLayoutPanel1.ResumeLayout(True)
                PokeWait1.Enabled = False
              End Sub)
  End Sub
  <Serializable> Public Class NewsArticle
    Public Id As String
    Public [Date] As String
    Public Thumbnail As Drawing.Bitmap
    Public Href As System.Uri
    Public url As String
    Public Title As String
    Public AuthorName As String
    Public AuthorLink As Uri
    Public ArticleCommentCount
    Public Tags() As String
    Public Content As String
  End Class
  Protected Overrides Sub OnBackColorChanged(e As EventArgs)
    MyBase.OnBackColorChanged(e)
    ' Late-bound: each child control's backcolor is set by name at run time.
    For Each item In Me.Controls
      item.backcolor = Me.backcolor
    Next
  End Sub
  Private Sub LoadNews()

    ' Parsing state: inArticleList turns on at the list div, tagname means the next line holds a
    ' title or excerpt, and exists bypasses card parsing once an Id is found in the cache.
    Dim inArticleList As Boolean = False
    Const divider_article_list = "<div class=""news-article-list"">"
    Const divider_sarticle_card = "<article class=""news-article-card"">"
    Const divider_earticle_card = "</article>"
    Dim exists = False
    Dim newart As NewsArticle
    Dim tagname = ""
    ' The cache is loaded before the download so that Ids already known can be detected while
    ' parsing.
    Articles = LoadData()
    Dim newart_col As New Dictionary(Of String, NewsArticle)
    Try
      Dim wc As New WebClient
      ' Headers on this WebClient also apply to the thumbnail downloads made through wc below.
      wc.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
      Dim uri As New Uri(My.Settings.NewsUrl)
      Using sr = New StreamReader(wc.OpenRead(uri))
        Dim line As String = sr.ReadLine()
        Do
          If Not inArticleList Then
            If line = divider_article_list Then
              inArticleList = True
            End If
          Else
            If Not exists Then
              Select Case tagname
                Case ""
                  If line = divider_sarticle_card Then
                    If newart IsNot Nothing Then
                      newart_col.Add(newart.Id, newart)
                    End If
                    newart = New NewsArticle

                  End If
                  If line.StartsWith("<div class=""news-article-card-date"">") Then
                    ' 36 is the length of the matched div prefix. The remaining span tags are
                    ' stripped or turned into spaces.
                    newart.Date = line.Substring(36).Replace("</div>", "").Replace("</span>", " ").Replace("<span>", "")
                  End If
                  If line.StartsWith("<a class=""news-article-card-thumbnail"" href=""") Then
                    newart.url = line.Substring(45).Replace(""">", "")
                    newart.Href = New Uri(uri, newart.url)
                    ' For example, a url of "/threads/abc.123/" gives the Id "abc.123/".
                    newart.Id = newart.url.Replace("/threads/", "")
                    If Articles.ContainsKey(newart.Id) Then
                      exists = True
                    End If
                  End If
                  If line.StartsWith("<img src=""") Then
                    ' Skips the 10-character img prefix and removes the closing alt attribute,
                    ' leaving the image address.
                    Using ms As New MemoryStream(wc.DownloadData(line.Substring(10).Replace("""" & " alt="""" />", "")))
                      Using download As New Bitmap(ms)
                        Using bm As New Bitmap(110, 80)
                          Using g = Graphics.FromImage(bm)
                            g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                            ' The image is drawn into the rectangle ScaleRect returns within the
                            ' 110x80 thumbnail.
                            Dim a = RoundedButton.ScaleRect(download.Size, New Rectangle(0, 0, bm.Width, bm.Height), Nothing)
                            g.DrawImage(download, a, New Rectangle(0, 0, download.Width, download.Height), GraphicsUnit.Pixel)
                          End Using
                          ' A clone is kept because bm is disposed when its Using block ends.
                          newart.Thumbnail = bm.Clone
                        End Using
                      End Using
                    End Using
                  End If
                  If line.StartsWith("<h2 class=""news-article-card-title"">") Then
                    tagname = "<h2 class=""news-article-card-title"">"
                  End If
                  If line.StartsWith("<li class=""news-meta-item author""><a href=""") Then
                    ' InStr is 1-based. If it returns p, the 0-based Substring(43, p - 43) ends on
                    ' that ">", which the Replace then removes. Substring(p) starts just after it,
                    ' at the author name.
                    Dim p = InStr(43, line, ">")
                    Dim v = line.Substring(43, p - 43).Replace("""" & ">", "").Replace("//index", "/index")
                    newart.AuthorLink = New System.Uri(v)
                    newart.AuthorName = HttpUtility.HtmlDecode(line.Substring(p).Replace("</a></li>", "").Replace("&#xA;", ""))
                  End If
                  If line.StartsWith("<li class=""news-meta-item comments"">") Then
                    newart.ArticleCommentCount = line.Substring(36).Replace("</li>", "")
                  End If
                  If line.StartsWith("<div class=""news-article-card-excerpt news-content"">") Then
                    tagname = "<div class=""news-article-card-excerpt news-content"">"
                  End If
                Case "<h2 class=""news-article-card-title"">"
                  ' The title line is the anchor built from newart.url; removing the anchor tags
                  ' leaves the text, which is then HTML-decoded.
                  newart.Title = HttpUtility.HtmlDecode(line.Replace("<a href=""" & newart.url & """>", "").Replace("</a>", ""))
                  tagname = ""
                Case "<div class=""news-article-card-excerpt news-content"">"
                  newart.Content = line
                  tagname = ""
              End Select
              If line = divider_earticle_card Then
                ' A duplicate Id throws here; the Catch then skips saving, and Articles keeps only the
                ' cached articles.
                newart_col.Add(newart.Id, newart)
                newart = Nothing
                exists = False
              End If
            End If
            If line = "<div class=""side-column"">" Then
              inArticleList = False
              Exit Do
            End If
          End If
          line = sr.ReadLine()
        Loop Until line Is Nothing
      End Using

      ' Cached entries are added after the newly parsed ones. An Id present in both would make Add
      ' throw.
      For Each item In Articles
        newart_col.Add(item.Key, item.Value)
      Next
      Articles = newart_col
      ' The merged set becomes the new cache file.
      Me.SaveAllData()
    Catch ex As Exception
      ' Any failure, whether network, parsing or cache, ends parsing here with only a message box.
      MsgBox(ex.Message)
    End Try
  End Sub
End Class

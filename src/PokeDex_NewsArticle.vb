''' <summary>
''' A user control that draws one news article as a card: thumbnail, bold title, content, date, and
''' a bottom row with author icon, author name, comment icon and comment count. Each layout
''' rectangle is computed on first read and cached in a field, and OnResize clears every cache so
''' the next paint recomputes against the new size. The measured parts need a Graphics, so they are
''' first filled during OnPaint; the parameterless overloads and OnMouseMove only read those caches,
''' and they see Rectangle.Empty until a paint has run. Mouse movement sets the Hot state, which
''' triggers a repaint with underlining, and a click opens the author link or the article link
''' through OpenInBrowser.
''' </summary>
Public Class PokeDex_NewsArticle

#Region "   Private variables"
    ''' <summary>
    ''' Every layout, hit-test and paint path checks this for Nothing first, except the measuring
    ''' properties and ThumbNailRect in NewApp style, which read it directly.
    ''' </summary>
    Dim _Article As NewsArticleList.NewsArticle
    Private _Hot As ThingsThatCanBeHot

    ''' <summary>
    ''' Always the emoji-capable family, so the 👤 and 💬 glyphs render, sized from the control font
    ''' at construction: a 10-point font gives 8.5 points. Later changes to Font do not resize it.
    ''' </summary>
    Private ReadOnly _SmallFont As Font = New Font("Segoe UI Emoji", CType(Font.SizeInPoints * 0.85, Single))

    Private _ItemStyle As NewsArticleItemStyle = NewsArticleItemStyle.NewApp

    ''' <summary>
    ''' Layout caches. Rectangle.Empty or Size.Empty means not yet computed, and OnResize resets
    ''' them all to that.
    ''' </summary>
    Private _TitleRect, _ContentRect, _DateRect, _aiconRect, _aNameRect As Rectangle
    Private _aNameSize, _cSize, _cIconSize As Size
    Private _cIconRect, _cNRect, _ThumbRect As Rectangle

#End Region

    Sub New()
        InitializeComponent()
        ' Double-buffered user painting with a full repaint on every resize, which relies on
        ' OnResize having cleared the cached layout first.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Sub New(item As NewsArticleList.NewsArticle)
        ' Chains to the parameterless constructor so the designer setup and paint styles apply
        ' before the article is stored.
        Me.New
        Me._Article = item
    End Sub

#Region "    Property Get / Let "
    ''' <summary>
    ''' Only Title and Author change how the card is drawn; the thumbnail gives a hand cursor but
    ''' never becomes hot.
    ''' </summary>
    Private Enum ThingsThatCanBeHot
        None
        Title
        Author
    End Enum

    Private Property Hot As ThingsThatCanBeHot
        Get
            Return Me._Hot
        End Get
        Set(value As ThingsThatCanBeHot)
            ' Repaints only on an actual change, so moving the mouse within one region does not
            ' invalidate on every move.
            If value <> Me._Hot Then
                Me._Hot = value
                Me.Invalidate()
            End If
        End Set
    End Property

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        ' Losing focus clears the underline just as the mouse leaving does.
        Me.Hot = ThingsThatCanBeHot.None
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        Me.Hot = ThingsThatCanBeHot.None
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' A card with no article has nothing to point at.
        If _Article Is Nothing Then Return

        Dim hand As Boolean = False
        Dim hotThing As ThingsThatCanBeHot = ThingsThatCanBeHot.None

        ' Author wins over title, then thumbnail. AuthorNameRect here is the cached value, which
        ' stays empty until a paint has measured it, so before that first paint the author name
        ' cannot be hit.
        If Me.AuthorNameRect.Contains(e.Location) Then
            hand = True
            hotThing = ThingsThatCanBeHot.Author
        ElseIf Me.TitleRect.Contains(e.Location) Then
            hand = True
            hotThing = ThingsThatCanBeHot.Title
        ElseIf Me.ThumbNailRect.Contains(e.Location) Then
            ' Hand cursor only; Hot stays None, so a click here falls through to the article link.
            hand = True

        End If

        ' Assigns the cursor only when it differs, avoiding a cursor update on every mouse move.
        If hand And Me.Cursor <> Cursors.Hand Then
            Me.Cursor = Cursors.Hand
        ElseIf Not hand And Me.Cursor <> Cursors.Default Then
            Me.Cursor = Cursors.Default
        End If

        Me.Hot = hotThing
    End Sub

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        ' Only a hot author opens the author page. A click anywhere else on the card opens the
        ' article; a card with no article opens nothing.
        If _Article Is Nothing Then Return
        ' Any mouse button counts, since e.Button is not checked.
        If Me.Hot = ThingsThatCanBeHot.Author Then
            OpenInBrowser(Me._Article.AuthorLink.ToString())
        Else
            OpenInBrowser(Me._Article.Href.ToString())
        End If
    End Sub

    Private Shared Sub OpenInBrowser(link As String)
        Dim target As Uri = Nothing
        ' Links that are not absolute http or https URLs are ignored silently. Process.Start with
        ' a URL opens it in the default browser; Mono hands none to it on Linux, xdg-open does.
        If Uri.TryCreate(link, UriKind.Absolute, target) AndAlso
           (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
            ' The target is passed as AbsoluteUri, the normalized form of the parsed URL rather
            ' than the raw string.
            If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", target.AbsoluteUri) Else Process.Start(target.AbsoluteUri)
        End If
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        ' All caches are cleared before MyBase.OnResize, so Resize handlers and the redraw that
        ' ResizeRedraw triggers measure against the new size.
        Me._aiconRect = Rectangle.Empty
        Me._aNameRect = Rectangle.Empty
        Me._aNameSize = Size.Empty
        Me._cIconRect = Rectangle.Empty
        Me._cNRect = Rectangle.Empty
        Me._cSize = Size.Empty
        Me._ThumbRect = Rectangle.Empty
        Me._DateRect = Rectangle.Empty
        Me._TitleRect = Rectangle.Empty
        Me._ContentRect = Rectangle.Empty
        Me._cIconSize = Size.Empty

        MyBase.OnResize(e)
    End Sub

    Private ReadOnly Property SmallFont As Font
        Get
            Return Me._SmallFont
        End Get
    End Property

    Enum NewsArticleItemStyle
        Website
        NewApp
    End Enum
    ''' <summary>
    ''' The setter neither clears the cached rectangles nor invalidates; layout from the previous
    ''' style stays until the next resize.
    ''' </summary>
    Public Property ItemStyle As NewsArticleItemStyle
        Get
            Return Me._ItemStyle
        End Get
        Set(value As NewsArticleItemStyle)
            Me._ItemStyle = value
        End Set
    End Property

#Region "    Rect"
    Private ReadOnly Property TitleRect As Rectangle
        Get
            ' Nothing for a Rectangle is Rectangle.Empty, so an all-zero result is not cached and
            ' gets recomputed on every read.
            If Me._TitleRect <> Nothing Then Return Me._TitleRect
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    ' Website style: starts at the 80-pixel thumbnail's right edge and is 70 high.
                    ' With Width 400 that gives X 80 and width 326.
                    Me._TitleRect = New Rectangle(Me.ThumbNailRect.Right, 0, Me.Width - 70 - 4, 70)
                Case NewsArticleItemStyle.NewApp
                    ' NewApp style: fills the width left of the thumbnail inside the padding, in a
                    ' 36-pixel band. With Width 400, padding 8 and a 110-wide thumbnail, the width
                    ' is 400 − (110 + 16) = 274.
                    Me._TitleRect = New Rectangle(Me.Padding.Left,
                                                  Me.Padding.Top,
                                                  Me.Width - (Me.ThumbNailRect.Width + Me.Padding.Horizontal),
                                                  36)
            End Select
            Return Me._TitleRect
        End Get
    End Property

    Private ReadOnly Property ContentRect As Rectangle
        Get
            If Me._ContentRect <> Nothing Then Return Me._ContentRect
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    Me._ContentRect = New Rectangle(0, Me.ThumbNailRect.Right + 2, Me.Width, Me.Width - 70 - 4)
                Case NewsArticleItemStyle.NewApp
                    ' Starts just below the 36-pixel title band and stops above the status bar.
                    ' With Height 150, padding 8 and StatBar1 20 high, the height is 150 − 16 − 20
                    ' − 32 = 82.
                    Me._ContentRect = New Rectangle(
                        Me.Padding.Left,
                        Me.Padding.Top + 36,
                        Me.Width - (Me.ThumbNailRect.Width + Me.Padding.Horizontal),
                        Me.Height - Me.Padding.Vertical - Me.StatBar1.Height - 32
                    )
            End Select
            Return Me._ContentRect
        End Get
    End Property

    Private ReadOnly Property DateRect As Rectangle
        Get
            If Me._DateRect <> Nothing Then Return Me._DateRect
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    Me._DateRect = New Rectangle(Me.ThumbNailRect.Right + 2, 68, Me.Width, 32)
                Case NewsArticleItemStyle.NewApp
                    ' NewApp style: a 12-pixel strip directly above StatBar1, the same baseline
                    ' the author row uses, as wide as the title.
                    Me._DateRect = New Rectangle(ThumbNailRect.Left, Me.Height - StatBar1.Height - 12, TitleRect.Width, 12)
            End Select
            Return Me._DateRect
        End Get
    End Property

    ''' <summary>
    ''' Needs a Graphics to measure, so the first real value comes from OnPaint; the parameterless
    ''' overload below only returns this cache.
    ''' </summary>
    Private ReadOnly Property AuthorIconRect(g As Graphics) As Rectangle
        Get
            If Me._aiconRect <> Nothing Then Return Me._aiconRect
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    Dim nDim As Size = Me.AuthorNameSize(g)
                    Dim iDim As SizeF = g.MeasureString("👤", Me.SmallFont)
                    ' Website style packs the icon, name and count against the right edge. With
                    ' Width 400, a 60-wide name and a 12-wide count, X = 400 − 60 − 12 − 50 = 278.
                    Me._aiconRect = New Rectangle(Me.Width - nDim.Width - Me.CommentCountSize(g).Width - 20 - 15 - 15, 68, CInt(Math.Ceiling(iDim.Width)), CInt(Math.Ceiling(iDim.Height)))
                Case NewsArticleItemStyle.NewApp
                    Dim iDim As SizeF = g.MeasureString("👤", Me.SmallFont)
                    ' NewApp style: the icon is offset right from the thumbnail's left by the
                    ' author name's width, on the date row. Rectangle.Ceiling rounds the float
                    ' measurement up.
                    Me._aiconRect = Rectangle.Ceiling(New RectangleF(Me.ThumbNailRect.Left + Me.AuthorNameSize(g).Width,
                                                                             Me.Height - StatBar1.Height - 12,
                                                                             iDim.Width, iDim.Height))

            End Select
            Return Me._aiconRect
        End Get
    End Property
    Private ReadOnly Property AuthorIconRect As Rectangle
        Get
            Return Me._aiconRect
        End Get
    End Property

    Private ReadOnly Property AuthorNameRect(g As Graphics) As Rectangle
        Get
            If Me._aNameRect <> Nothing Then Return Me._aNameRect

            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    Dim sz As Size = Me.AuthorNameSize(g)
                    Me._aNameRect = New Rectangle(Me.AuthorIconRect(g).Right + 2, 68, sz.Width, sz.Height)
                Case NewsArticleItemStyle.NewApp
                    Dim sz As Size = Me.AuthorNameSize(g)
                    Dim rct As Rectangle = Me.AuthorIconRect(g)
                    ' NewApp style chain: each bottom-row element starts at the Right of the
                    ' previous one. The order is icon, then name, then comment icon, then count.
                    Me._aNameRect = New Rectangle(rct.Right, rct.Y, sz.Width, sz.Height)
            End Select
            Return Me._aNameRect
        End Get
    End Property
    Private ReadOnly Property AuthorNameRect As Rectangle
        Get
            Return Me._aNameRect
        End Get
    End Property

    Private ReadOnly Property AuthorNameSize(g As Graphics) As Size
        Get
            ' Both styles measure the same way, rounding up so the text is not clipped: a 41.3 ×
            ' 13.6 measurement becomes 42 × 14.
            If Me._aNameSize <> Nothing Then Return Me._aNameSize
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    Dim nm As SizeF = g.MeasureString(Me._Article.AuthorName, Me.SmallFont)
                    Me._aNameSize = New Size(CInt(Math.Ceiling(nm.Width)), CInt(Math.Ceiling(nm.Height)))
                Case NewsArticleItemStyle.NewApp
                    Dim nm As SizeF = g.MeasureString(Me._Article.AuthorName, Me.SmallFont)
                    Me._aNameSize = New Size(CInt(Math.Ceiling(nm.Width)), CInt(Math.Ceiling(nm.Height)))
            End Select
            Return Me._aNameSize
        End Get
    End Property
    Private ReadOnly Property AuthorNameSize As Size
        Get
            Return Me._aNameSize
        End Get
    End Property

    Private ReadOnly Property CommentCountSize(g As Graphics) As Size
        Get
            If Me._cSize <> Nothing Then Return Me._cSize
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    ' The comment count is measured in the small font. Website style uses this
                    ' width when placing the author icon, and NewApp style uses it for the comment
                    ' number width.
                    Dim sz As SizeF = g.MeasureString(Me._Article.ArticleCommentCount, Me.SmallFont)
                    Me._cSize = New Size(CInt(Math.Ceiling(sz.Width)), CInt(Math.Ceiling(sz.Height)))
                Case NewsArticleItemStyle.NewApp
                    Dim sz As SizeF = g.MeasureString(Me._Article.ArticleCommentCount, Me.SmallFont)
                    Me._cSize = New Size(CInt(Math.Ceiling(sz.Width)), CInt(Math.Ceiling(sz.Height)))
            End Select
            Return Me._cSize
        End Get
    End Property
    Private ReadOnly Property CommentCountSize As Size
        Get
            Return Me._cSize
        End Get
    End Property

    ''' <summary>
    ''' Independent of ItemStyle; it measures the speech-bubble glyph once and caches it until the
    ''' next resize.
    ''' </summary>
    Private ReadOnly Property CommentIconSize(g As Graphics) As Size
        Get
            If Me._cIconSize <> Nothing Then Return Me._cIconSize
            Dim i As SizeF = g.MeasureString("💬", Me.SmallFont)
            Me._cIconSize = New Size(CInt(Math.Ceiling(i.Width)), CInt(Math.Ceiling(i.Height)))
            Return Me._cIconSize
        End Get
    End Property

    Private ReadOnly Property CommentIconRect(g As Graphics) As Rectangle
        Get
            If Me._cIconRect <> Nothing Then Return Me._cIconRect
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    Dim nDim As Size = Me.AuthorNameSize(g)
                    Dim iDim As SizeF = g.MeasureString("💬", Me.SmallFont)
                    ' Website style positions from the right edge by the author name's width: with
                    ' Width 400 and a 60-wide name, X = 345. The comment number then sits at 360.
                    Me._cIconRect = New Rectangle(Me.Width - nDim.Width + 5, 68, CInt(Math.Ceiling(iDim.Width)), CInt(Math.Ceiling(iDim.Height)))
                Case NewsArticleItemStyle.NewApp
                    Dim iDim As SizeF = g.MeasureString("💬", Me.SmallFont)
                    Dim rct As Rectangle = Me.AuthorNameRect(g)
                    Me._cIconRect = New Rectangle(rct.Right, rct.Top, CInt(Math.Ceiling(iDim.Width)), CInt(Math.Ceiling(iDim.Height)))
            End Select
            Return Me._cIconRect
        End Get
    End Property
    Private ReadOnly Property CommentIconRect As Rectangle
        Get
            Return Me._cIconRect
        End Get
    End Property

    Private ReadOnly Property CommentNumberRect(g As Graphics) As Rectangle
        Get
            If Me._cNRect <> Nothing Then Return Me._cNRect
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    Dim Adim As Size = Me.AuthorNameSize(g)
                    Dim iDim As SizeF = g.MeasureString(Me._Article.ArticleCommentCount, Me.SmallFont)
                    Me._cNRect = New Rectangle(Me.Width - Adim.Width + 15 + 5, 68, CInt(Math.Ceiling(iDim.Width)), CInt(Math.Ceiling(iDim.Height)))
                Case NewsArticleItemStyle.NewApp
                    Dim iDim As SizeF = g.MeasureString(Me._Article.ArticleCommentCount, Me.SmallFont)
                    ' Reading this cascades through AuthorNameRect, AuthorIconRect and
                    ' AuthorNameSize, filling all their caches on the first paint.
                    Dim rct As Rectangle = Me.CommentIconRect(g)
                    Me._cNRect = New Rectangle(rct.Right, rct.Y, CInt(Math.Ceiling(iDim.Width)), CInt(Math.Ceiling(iDim.Height)))
            End Select
            Return Me._cNRect
        End Get
    End Property

    Private ReadOnly Property CommentNumberRect As Rectangle
        Get
            Return Me._cNRect
        End Get
    End Property

    Private ReadOnly Property ThumbNailRect As Rectangle
        Get
            If Me._ThumbRect <> Nothing Then Return Me._ThumbRect
            Select Case ItemStyle
                Case NewsArticleItemStyle.Website
                    ' Website style: a fixed 80 × 80 square at the origin, which the other Website
                    ' offsets build on.
                    Me._ThumbRect = New Rectangle(0, 0, 80, 80)
                Case NewsArticleItemStyle.NewApp
                    ' Fits the thumbnail's size into a 110-wide column at the right edge inside
                    ' the padding, above the status bar. The Y is then forced to the top of the
                    ' control.
                    Me._ThumbRect = Rectangle.Ceiling(RoundedButton.ScaleRect(_Article.Thumbnail.Size,
                                                     New Rectangle(Me.Width - Me.Padding.Right - 110, Me.Padding.Top, 110, Me.Height - Me.Padding.Bottom - Me.StatBar1.Height), New SizeF(110, 0)))
                    Me._ThumbRect.Y = 0
            End Select
            Return Me._ThumbRect
        End Get
    End Property

#End Region

#End Region

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' Quality settings apply before the article check, so an empty card still paints its base
        ' background.
        e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

        If _Article Is Nothing Then Return
        With Me._Article
            ' Uses the image's full pixel bounds as the source, so the whole thumbnail is scaled
            ' into the layout rectangle.
            If Not Me.ThumbNailRect.IsEmpty Then e.Graphics.DrawImage(.Thumbnail, Me.ThumbNailRect, New Rectangle(0, 0, .Thumbnail.Width, .Thumbnail.Height), GraphicsUnit.Pixel)
            Using b As New SolidBrush(Me.ForeColor)
                ' LineLimit drops partly visible lines, and EllipsisCharacter marks trimmed text,
                ' for every field drawn below.
                Using sf As New StringFormat With {.FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.LineLimit, .Trimming = StringTrimming.EllipsisCharacter}
                    If Not TitleRect.IsEmpty Then
                        If Me.Hot = ThingsThatCanBeHot.Title Then
                            Using f As New Font(Me.Font, FontStyle.Bold Or FontStyle.Underline)
                                e.Graphics.DrawString(.Title, f, b, TitleRect, sf)
                            End Using
                        Else
                            Using f As New Font(Me.Font, FontStyle.Bold)
                                e.Graphics.DrawString(.Title, f, b, TitleRect, sf)
                            End Using
                        End If
                    End If
                    If Not Me.ContentRect.IsEmpty Then
                        e.Graphics.DrawString(.Content, Me.Font, b, Me.ContentRect, sf)
                    End If
                    If Not Me.DateRect.IsEmpty Then e.Graphics.DrawString(.Date, Me.SmallFont, b, Me.DateRect, sf)

                    Using ib As New SolidBrush(Color.OrangeRed)
                        ' Calling the Graphics overload here is what first fills the author and
                        ' comment caches that OnMouseMove and the parameterless properties read.
                        If Not Me.AuthorIconRect(e.Graphics).IsEmpty Then
                            e.Graphics.DrawString("👤", Me.SmallFont, ib, Me.AuthorIconRect(e.Graphics), sf)
                        End If
                        If Not Me.CommentIconRect(e.Graphics).IsEmpty Then
                            e.Graphics.DrawString("💬", Me.SmallFont, ib, Me.CommentIconRect(e.Graphics), sf)
                        End If
                    End Using

                    If Not Me.AuthorNameRect(e.Graphics).IsEmpty Then
                        ' Underlines the name while it is hot, matching the hand cursor shown over
                        ' it.
                        If Me.Hot = ThingsThatCanBeHot.Author Then
                            Using f As New Font(Me.SmallFont, FontStyle.Underline)
                                e.Graphics.DrawString(.AuthorName, f, b, Me.AuthorNameRect(e.Graphics), sf)
                            End Using
                        Else
                            e.Graphics.DrawString(.AuthorName, Me.SmallFont, b, Me.AuthorNameRect(e.Graphics), sf)
                        End If
                    End If
                    ' Drawn last in the NewApp chain, at the Right of the comment icon.
                    If Not Me.CommentNumberRect(e.Graphics).IsEmpty Then
                        e.Graphics.DrawString(.ArticleCommentCount, Me.SmallFont, b, Me.CommentNumberRect(e.Graphics), sf)
                    End If
                End Using
            End Using
        End With
    End Sub

End Class

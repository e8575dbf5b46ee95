Public Class PokeDex_List(Of T As PokeApiNet.NamedApiResource)
    Inherits PokeDex_PokePage

    Public Sub New(client As PokeApiClient, strTitle As String)
        InitializeComponent()
        lblHome.Text = strTitle
        _client = client
    End Sub

    Public Sub New(client As PokeApiClient, strTitle As String, filter As String)
        Me.New(client, strTitle)
        sNameFilter = filter
    End Sub
    Public Event SelectedItemChanged As EventHandler(Of PokemonArgs)
    Dim sNameFilter As String
    Private _ColumnCount As Integer = 2
    Public Property ColumnCount As Integer
        Get
            Return _ColumnCount
        End Get
        Set(value As Integer)
            _ColumnCount = value
        End Set
    End Property

    Dim work As Threading.Thread
    Dim cancel As New Threading.CancellationTokenSource()
    ''' <summary>
    ''' The UI thread's context, which the worker hands the buttons' updates to.
    ''' </summary>
    Private ReadOnly ui As Threading.SynchronizationContext = Threading.SynchronizationContext.Current

    Private _ItemsPerPage As Integer = 48
    Public Property ItemsPerPage As Integer
        Get
            Return _ItemsPerPage
        End Get
        Set(value As Integer)
            _ItemsPerPage = value

        End Set
    End Property
    Private _pageIndex As Integer = 0

    Public Property Page As Integer
        Get
            Return _pageIndex
        End Get
        Set(value As Integer)
            If value < 0 Then value = 0
            If value > MaxPages Then value = MaxPages
            _pageIndex = value
            LoadList()
            Invalidate()
        End Set
    End Property

    Private ReadOnly Property MaxPages As Integer
        Get
            If _Items Is Nothing Then Return 0
            ' Pages are zero-based. With 100 items at 48 per page this is 99 \ 48 = 2, so pages 0,
            ' 1 and 2 hold 48, 48 and 4 items; 96 items give 1.
            Return (_ItemCount - 1) \ _ItemsPerPage
        End Get
    End Property

    Public Async Sub LoadList()
        If _client Is Nothing Then Return
        ' The page's first index is taken before the awaits, so a page change meanwhile does not
        ' file these entries under the new page. The list's own requests take no token: LoadPage
        ' cancels the worker's, which must not drop a later page's load.
        Dim first = _pageIndex * _ItemsPerPage
        ' The total count is fetched only while it is still zero, so every later page change
        ' reuses it.
        If _ItemCount = 0 Then
            Dim ListAll = Await _client.GetNamedResourcePageAsync(Of T)(Me.sNameFilter, Nothing)
            _ItemCount = ListAll.Count  'Have to get the total count of items
        End If
        Dim response = Await _client.GetNamedResourcePageAsync(Of T)(Me.sNameFilter, _ItemsPerPage, first, Nothing)

        For y = 0 To response.Results.Count - 1
            ' Entries are keyed by their index across the whole list, so loading a page again does
            ' not add duplicates.
            _Items.TryAdd(first + y, response.Results.Item(y))

        Next


        LoadPage()
    End Sub

    Private _client As PokeApiClient

    Private ReadOnly Property UsableWidth As Integer
        Get
            Return pnlScroll.Width - 20 - Padding.Right
        End Get
    End Property

    Private Function LoadItem(index As Integer, pe As NamedApiResource(Of T)) As Rectangle
        Dim column = index Mod ColumnCount
        Dim fIndex = _ItemsPerPage * _pageIndex
        Dim itemPadding = New Padding(5, 5, 5, 5)
        Dim ctl = New PokemonButton With {
          .BackgroundImage = My.Resources.Pokeball_Overlay9,
          .Cursor = Cursors.Hand,
          .Text = pe.NameFormatted,
          .MaxImageSize = New Size(60, 60),
          .Size = New Size(UsableWidth() / ColumnCount - 5, 100),
          .ForeColor = Color.White,
          .TextAlign = ContentAlignment.TopLeft,
          .Padding = itemPadding,
          .Margin = New Padding(2, 2, 2, 2),
          .Font = New Font(Font, FontStyle.Bold),
          .GenusFont = New Font(Font.FontFamily, Font.SizeInPoints * 0.8),
          .Location = New Point(itemPadding.Left + column * (UsableWidth() / ColumnCount + 2), itemPadding.Top + ((lblHome.Bottom + 20) + 104 * ((index - fIndex) \ ColumnCount)))
        }
        pnlScroll.Controls.Add(ctl)
        ' Each button's absolute index is queued here, before the worker starts in LoadPage,
        ' because the worker exits as soon as the queue is empty.
        ItemQueue.Enqueue(index)
        Return ctl.Bounds
    End Function


    Class PokemonArgs
        Inherits EventArgs
        Public Property Item As T
        Public Sub New(p As T)
            Item = p
        End Sub
    End Class


    ''' <summary>
    ''' Loads the list onto the screen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPage()
        _stop = True
        ' Cancelling stops the previous worker's request and keeps it from updating this page.
        cancel.Cancel()
        _shownPage = _pageIndex
        If work IsNot Nothing Then work.Abort()

        ItemQueue = New Concurrent.ConcurrentQueue(Of Integer)
        cancel = New Threading.CancellationTokenSource()
        If pnlScroll IsNot Nothing Then pnlScroll.AutoScrollPosition = Point.Empty

        pnlScroll.SuspendLayout()
        Dim lastControl As PokemonButton
        ' The first remaining PokemonButton is taken each time because removing controls while
        ' looping over the collection would break that loop.
        Do
            lastControl = pnlScroll.Controls.OfType(Of PokemonButton).FirstOrDefault
            If lastControl Is Nothing Then Exit Do
            lastControl.Dispose()
            pnlScroll.Controls.Remove(lastControl)
            ' Each button has fonts of its own, made in LoadItem.
            lastControl.Font.Dispose()
            lastControl.GenusFont.Dispose()
        Loop While lastControl IsNot Nothing

        Dim rectLast As Rectangle
        If _Items IsNot Nothing Then
            For index = _pageIndex * _ItemsPerPage To (_pageIndex * _ItemsPerPage) + _ItemsPerPage - 1
                If index > _Items.Count - 1 Then Exit For
                rectLast = LoadItem(index, _Items(index))
            Next
            btnPrev.Location = New Point(5, rectLast.Bottom + 5)
            btnPrev.Size = New Size((UsableWidth() / 2) - 5, 50)
            btnNext.Location = New Point((UsableWidth() / 2) + 5, rectLast.Bottom + 5)
            btnNext.Size = New Size((UsableWidth() / 2) - 5, 50)
            btnPrev.Visible = _pageIndex > 0
            btnNext.Visible = _pageIndex < MaxPages
            pnlScroll.ResumeLayout(True)
            _stop = False
            work = New Threading.Thread(AddressOf LookingForWork)
            work.Start()
        End If

    End Sub
    Private Sub UpdateIndex(i As Integer, item As T, itemImage As Bitmap)
        ' i is the position on the page. This relies on the page's buttons being the only
        ' PokemonButtons and keeping the order they were added in.
        Dim pb = pnlScroll.Controls.OfType(Of PokemonButton).ElementAt(i)
        pb.PokemonImage = itemImage
        pb.Tag = item
        pb.Invalidate()
    End Sub

    Private Sub ItemClick(sender As Object, e As EventArgs)
        ' The click handler is also attached to the labels and buttons added in the designer. Item
        ' buttons also have no Tag until their details arrive, so this check ignores those clicks.
        If sender.tag Is Nothing Then Exit Sub
        RaiseEvent SelectedItemChanged(sender, New PokemonArgs(sender.tag))
    End Sub


    Private ItemQueue As New Concurrent.ConcurrentQueue(Of Integer)
    Private _stop As Boolean = False
    ''' <summary>
    ''' The page that LoadPage laid out. Page changes at once, before its list has loaded.
    ''' </summary>
    Private _shownPage As Integer

    Dim _ItemCount As Integer
    Dim _Items As New Concurrent.ConcurrentDictionary(Of Integer, NamedApiResource(Of T))


    Public Delegate Function GetSprite(i As T) As Task(Of Bitmap)
    ''' <summary>
    ''' Delegate GetSprite(p as PokeApiNet.Pokemon) as Task(of Bitmap) to allow downloading the sprites on a thread.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OnGetSprite As GetSprite

    Private Async Sub LookingForWork()
        ' The worker keeps the queue and token of the page that started it.
        Dim token = cancel.Token, queue = ItemQueue
        Try
            Do While True
                Dim pe As T
                Dim i As Integer = -1
                If queue.TryDequeue(i) Then
                    pe = Await _client.GetResourceByUrlAsync(Of T)(_Items(i).Url, token)
                    If _onGetSprite IsNot Nothing Then
                        Dim bm = Await _onGetSprite(pe)
                        ' The queued index covers the whole list, so the start of the page shown is
                        ' subtracted. On page 1 with 48 per page, index 50 maps to button 2. Buttons
                        ' are changed on the UI thread, and only while their page is still shown.
                        ui.Send(Sub(state) If Not token.IsCancellationRequested Then UpdateIndex(i - (_ItemsPerPage * _shownPage), pe, bm), Nothing)
                    Else
                        ui.Send(Sub(state) If Not token.IsCancellationRequested Then UpdateIndex(i - (_ItemsPerPage * _shownPage), pe, Nothing), Nothing)
                    End If
                Else
                    ' An empty queue ends the worker. LoadPage starts a new one whenever the page
                    ' changes.
                    _stop = True
                End If
                If _stop OrElse token.IsCancellationRequested Then Exit Do
            Loop
        Catch ex As Exception When Not (token.IsCancellationRequested OrElse IsDisposed)
            ui.Post(Sub(state) MsgBox(ex.Message), Nothing)
        Catch
            ' The page changed or was closed under the worker.
        End Try
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' This goes through the Page setter, which clamps the value and reloads the list.
        Page += 1
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        Page -= 1
    End Sub

    Private Sub lblBack_Click(sender As Object, e As EventArgs) Handles lblBack.Click
        Dim args As New FormClosingEventArgs(CloseReason.UserClosing, False)
        OnNavigateBack(args)
        If args.Cancel Then Exit Sub


    End Sub

    Private Sub pnlScroll_ControlAdded(sender As Object, e As ControlEventArgs) Handles pnlScroll.ControlAdded
        OnControlAdded(e)
        ' Add the click handler
        AddHandler e.Control.Click, AddressOf ItemClick

    End Sub

    Private Sub pnlScroll_ControlRemoved(sender As Object, e As ControlEventArgs) Handles pnlScroll.ControlRemoved
        OnControlRemoved(e)
        ' Remove the click handler
        RemoveHandler e.Control.Click, AddressOf ItemClick

    End Sub

End Class

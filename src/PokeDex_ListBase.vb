' Shows a titled, paged grid of buttons for a list of named API resources, and fills in each
' button's resource and sprite from a background thread. LoadList or the Page property calls
' LoadPage, which removes the current buttons, lays out one page through LoadItem, queues each
' laid-out index and starts LookingForWork. The worker drains that queue, fetches each resource
' through the client and the optional OnGetSprite delegate, and passes the results to UpdateIndex
' on the UI thread. Clicking a button that has been filled in raises SelectedItemChanged with the
' fetched resource and its list entry. Each page load replaces the queue and the cancellation
' token, so results from an earlier page are dropped.
Imports System.Threading
Imports System.Collections.Concurrent

Public Class PokeDex_ListBase(Of T As PokeApiNet.ResourceBase)
    Inherits PokeDex_PokePage

    Public Event SelectedItemChanged As EventHandler(Of PokemonReturnArgs)

    ''' <summary>
    ''' Sets both each button's width and its grid column; LoadItem divides by it, so it must be at
    ''' least 1.
    ''' </summary>
    Public Property ColumnCount As Int32 = 2

    Dim work As Thread

    Dim cancel As New CancellationTokenSource
    ''' <summary>
    ''' The UI thread's context, which the worker hands the buttons' updates to.
    ''' </summary>
    Private ReadOnly ui As SynchronizationContext = SynchronizationContext.Current

    Public Property ItemsPerPage As Int32 = 48

    Private _pageIndex As Integer = 0
    Private _client As PokeApiClient
    Private _Items As New List(Of PokeApiNet.BasicNamedApiResource)
    Private _ItemCount As Integer

    ''' <summary>
    ''' Indexes into _Items, in the order their buttons were added, waiting for the worker to fetch
    ''' them.
    ''' </summary>
    Private ItemQueue As New ConcurrentQueue(Of Integer)

    ''' <summary>
    ''' Out-of-range values are clamped to 0..MaxPages, and every set reloads the page, even when
    ''' the value is unchanged.
    ''' </summary>
    Public Property Page As Integer
        Get
            Return _pageIndex
        End Get
        Set(value As Integer)
            If value < 0 Then value = 0
            If value > MaxPages Then value = MaxPages
            _pageIndex = value
            LoadPage()
            Invalidate()
        End Set
    End Property

    Private ReadOnly Property UsableWidth As Integer
        Get
            Return pnlScroll.Width - 20 - Padding.Right
        End Get
    End Property

    ''' <summary>
    ''' The current page index is kept rather than reset to 0.
    ''' </summary>
    Public Sub LoadList(l As List(Of PokeApiNet.BasicNamedApiResource))

        ' The list shown before is emptied, unless the caller passes that same list again.
        If _Items IsNot Nothing AndAlso _Items IsNot l Then _Items.Clear()
        _Items = l
        ' Each list sets the page count.
        _ItemCount = l.Count
        LoadPage()
    End Sub

    Sub New(client As PokeApiClient, strTitle As String)
        InitializeComponent()
        lblHome.Text = strTitle
        _client = client
    End Sub

    Private Sub LoadPage()
        ' The worker is stopped and gets a fresh queue and token before the buttons it fills in
        ' are removed. Cancelling stops the previous worker's request and its updates.
        _stop = True
        cancel.Cancel()
        If work IsNot Nothing Then work.Abort()
        ItemQueue = New ConcurrentQueue(Of Integer)
        cancel = New CancellationTokenSource
        If pnlScroll IsNot Nothing Then pnlScroll.AutoScrollPosition = Point.Empty
        pnlScroll.SuspendLayout()
        Dim existing As PokemonButton
        Do
            existing = pnlScroll.Controls.OfType(Of PokemonButton).FirstOrDefault
            If existing Is Nothing Then Exit Do
            existing.Dispose()
            pnlScroll.Controls.Remove(existing)
            ' Each button has fonts of its own, made in LoadItem.
            existing.Font.Dispose()
            existing.GenusFont.Dispose()
        Loop Until existing Is Nothing

        ' pb ends up holding the bounds of the last button laid out, so Prev and Next sit 5 pixels
        ' below the page's lowest row.
        Dim pb As Rectangle
        If _Items IsNot Nothing Then
            ' With 48 per page, page 2 covers indexes 96 to 143 and stops early at the end of the
            ' list.
            For i = _pageIndex * _ItemsPerPage To _pageIndex * _ItemsPerPage + _ItemsPerPage - 1
                If i > _Items.Count - 1 Then Exit For
                pb = LoadItem(i, _Items(i))

            Next

            btnPrev.Location = New Point(5, pb.Bottom + 5)
            btnPrev.Size = New Size(UsableWidth / 2 - 5, 50)
            btnNext.Location = New Point(UsableWidth / 2 + 5, pb.Bottom + 5)
            btnNext.Size = New Size(UsableWidth / 2 - 5, 50)

            ' Prev shows after the first page and Next before the last, so a single-page list
            ' shows neither.
            btnPrev.Visible = (_pageIndex > 0)
            btnNext.Visible = (_pageIndex < MaxPages)

            pnlScroll.ResumeLayout(True)
            ' _stop is cleared only after layout, just before the new worker starts, so that
            ' worker runs until its queue is empty.
            _stop = False
            work = New Thread(AddressOf LookingForWork)
            work.Start()

        End If

    End Sub

    Private Function LoadItem(index As Integer, pe As PokeApiNet.BasicNamedApiResource) As Rectangle

        ' Column comes from the list index and row from the position within the page: with 2
        ' columns and 48 per page, index 53 on page 1 is position 5, column 1, row 2, so it sits
        ' 208 pixels below the first row.
        Dim c As Integer = index Mod ColumnCount
        Dim offset As Int32 = _ItemsPerPage * _pageIndex

        Dim padding As New Padding(5, 5, 5, 5)

        ' Name stores the list index as text, and ItemClick reads it back to find the list entry.
        Dim p As New PokemonButton With {
                    .BackgroundImage = My.Resources.Pokeball_Overlay9,
                    .Cursor = Cursors.Hand,
                    .Text = pe.NameFormatted,
                    .MaxImageSize = New Size(60, 60),
                    .Size = New Size(UsableWidth / ColumnCount - 5, 100),
                    .ForeColor = Color.White,
                    .TextAlign = ContentAlignment.TopLeft,
                    .Padding = padding,
                    .Margin = New Padding(2, 2, 2, 2),
                    .Font = New Font(Font, FontStyle.Bold),
                    .Name = index,
                    .GenusFont = New Font(Font.FontFamily, CSng(Font.SizeInPoints * 0.8)),
                    .Location = New Point(padding.Left + c * (UsableWidth / ColumnCount + 2), padding.Top + (lblHome.Bottom + 20) + 104 * ((index - offset) \ ColumnCount))
                }


        ' Runs before the button joins the panel and before its index is queued.
        If OnPokebuttonAdded IsNot Nothing Then

            Dim args As New PokebuttonEventArgs(p, pe)
            OnPokebuttonAdded.Invoke(Me, args)

        End If

        ' Adding the button fires pnlScroll_ControlAdded, which wires its Click to ItemClick.
        pnlScroll.Controls.Add(p)
        ItemQueue.Enqueue(index)

        Return p.Bounds
    End Function


    ''' <summary>
    ''' Highest zero-based page index: 100 items at 48 per page give 99 \ 48 = 2, and an empty list
    ''' gives 0.
    ''' </summary>
    Private ReadOnly Property MaxPages As Integer
        Get
            If _Items Is Nothing Then Return 0
            Return (_ItemCount - 1) \ _ItemsPerPage
        End Get
    End Property
    Public Class PokemonReturnArgs
        Public Property Resource As T
        Public Property Base As PokeApiNet.BasicNamedApiResource
        Sub New(p As T, b As PokeApiNet.BasicNamedApiResource)
            Resource = p
            Base = b
        End Sub
    End Class
    ''' <summary>
    ''' i is the position on the page, matched to the i-th button in the panel, so buttons must be
    ''' added in page order; a negative position is ignored.
    ''' </summary>
    Private Sub UpdateIndex(i As Integer, item As T, itemImage As Bitmap)
        Try
            If i < 0 Then Exit Sub
            Dim pm As PokemonButton = pnlScroll.Controls.OfType(Of PokemonButton).ElementAt(i)
            pm.PokemonImage = itemImage
            pm.Tag = item
            pm.Invalidate()
        Catch When IsDisposed
            'control was disposed
        End Try
    End Sub
    ''' <summary>
    ''' Tag is set only once UpdateIndex has run, so clicking a button that is still loading raises
    ''' nothing.
    ''' </summary>
    Private Sub ItemClick(sender As Object, e As EventArgs)
        If sender.tag IsNot Nothing Then
            RaiseEvent SelectedItemChanged(sender, New PokemonReturnArgs(sender.tag, _Items(Val(sender.name))))
        End If
    End Sub

    ''' <summary>
    ''' Optional; when unset, buttons get their resource but no image.
    ''' </summary>
    Public Delegate Function GetSprite(i As T) As Task(Of Bitmap)
    Public Property OnGetSprite As GetSprite
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Page += 1
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        Page -= 1
    End Sub

    ''' <summary>
    ''' Passes a cancellable user-closing request to the base page's back navigation.
    ''' </summary>
    Private Sub lblBack_Click(sender As Object, e As EventArgs) Handles lblBack.Click
        Dim fc As New FormClosingEventArgs(CloseReason.UserClosing, False)
        OnNavigateBack(fc)
        If fc.Cancel Then Exit Sub
    End Sub

    Public Delegate Sub PokebuttonAdded(ByVal sender As Object, ByVal e As PokebuttonEventArgs)

    Public Class PokebuttonEventArgs : Inherits ControlEventArgs
        Public ReadOnly Property Item As BasicNamedApiResource
        Sub New(ByVal control As PokemonButton, ByVal item As BasicNamedApiResource)
            MyBase.New(control)
            Me._Item = item
        End Sub
        Public Shadows ReadOnly Property Control As PokemonButton
            Get
                Return MyBase.Control
            End Get
        End Property
    End Class

    Public Property OnPokebuttonAdded As PokebuttonAdded

    Private Sub pnlScroll_ControlAdded(sender As Object, e As ControlEventArgs) Handles pnlScroll.ControlAdded
        OnControlAdded(e)
        AddHandler e.Control.Click, AddressOf ItemClick
    End Sub

    Private Sub pnlScroll_ControlRemoved(sender As Object, e As ControlEventArgs) Handles pnlScroll.ControlRemoved
        RemoveHandler e.Control.Click, AddressOf ItemClick
        OnControlRemoved(e)
    End Sub

    ''' <summary>
    ''' Shared by LoadPage and the worker: set when a page load begins or when the worker's queue
    ''' runs dry, and either case ends the worker's loop.
    ''' </summary>
    Private _stop As Boolean = False

    ''' <summary>
    ''' Runs on its own thread and handles one index per pass; Send blocks until UpdateIndex has run
    ''' on the UI thread.
    ''' </summary>
    Private Async Sub LookingForWork()

        Dim cPoke As Integer
        ' The worker keeps the queue and token of the page that started it.
        Dim token = cancel.Token, queue = ItemQueue

        Try
            Do

                cPoke = -1

                If queue.TryDequeue(cPoke) Then

                    Dim p = Await _client.GetResourceByUrlAsync(Of T)(_Items(cPoke).Url, token)
                    ' Buttons are changed on the UI thread, and only while their page is still shown.
                    If _onGetSprite IsNot Nothing Then

                        Dim sprite = Await _onGetSprite(p)
                        ' The position uses the page that is current when the UI thread runs the
                        ' delegate; the token check drops the result once a later page load has
                        ' cancelled it.
                        ui.Send(Sub(state) If Not token.IsCancellationRequested Then UpdateIndex(cPoke - _ItemsPerPage * _pageIndex, p, sprite), Nothing)

                    Else

                        ui.Send(Sub(state) If Not token.IsCancellationRequested Then UpdateIndex(cPoke - _ItemsPerPage * _pageIndex, p, Nothing), Nothing)

                    End If


                Else
                    ' An empty queue ends the worker, since all of a page's indexes are queued
                    ' before it starts.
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

End Class

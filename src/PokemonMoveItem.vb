''' <summary>
''' Paints one move row. The move name is bold; power, accuracy and PP sit at fixed offsets from the
''' right edge, and a level badge is at the left. Type and damage-class badges drawn with
''' RoundedButton.RoundedButtonRender appear below, followed by the first effect entry's short text.
''' LoadItem stores the move and level and repaints, and nothing is drawn until it has been called.
''' The badge rectangles are worked out from Width on each use, so painting and click hit-tests
''' follow resizes. Clicking the type badge fetches data through the PokeApiClient. Clicking the
''' class badge shows a fixed message for "status", "physical" or "special".
''' </summary>
Public Class PokemonMoveItem
    Inherits UserControl


    Private _client As PokeApiClient
    Private _moveData As Move
    Private _lvl As Integer = -1

    Public Sub New(client As PokeApiClient)
        MyBase.New()


        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)

        Me._client = client
    End Sub
    Public Sub New(client As PokeApiClient, data As Move, lvl As Integer)
        Me.New(client)
        LoadItem(data, lvl)
    End Sub

    Public Sub LoadItem(data As Move, lvl As Integer)
        Me._moveData = data
        Me._lvl = lvl
        Invalidate()
    End Sub

    Private typeSize As New Size(64, 28)
    Private classSize As New Size(64, 28)
    Private levelRect As New Rectangle(2, 4, 28, 18)
    Private ReadOnly Property buttonTypeRect() As Rectangle
        Get
            Return New Rectangle(New Point(Width - typeSize.Width - classSize.Width - 5, 25), typeSize)
        End Get
    End Property
    Private ReadOnly Property buttonClassRect() As Rectangle
        Get
            Return New Rectangle(New Point(Width - classSize.Width, 25), classSize)
        End Get
    End Property
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        If _moveData Is Nothing Then Return
        Dim moveData = Me._moveData

        Using b As New SolidBrush(ForeColor)
            Using sf As New StringFormat
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Center
                sf.FormatFlags = StringFormatFlags.NoClip Or StringFormatFlags.NoWrap

                RoundedButton.RoundedButtonRender(
                        e,
                        buttonTypeRect,
                        20,
                        PokemonColor.ColorTypeResolver.ResolveColor(moveData.Type.NameFormatted),
                        Nothing,
                        ForeColor,
                        StrConv(moveData.Type.Name, VbStrConv.ProperCase),
                        Me.Font,
                        sf,
                        New Padding,
                        False,
                        False,
                        False)

                RoundedButton.RoundedButtonRender(
                        e,
                        buttonClassRect,
                        20,
                        PokemonColor.ColorTypeResolver.ResolveColor(moveData.DamageClass.NameFormatted),
                        Nothing,
                        ForeColor,
                        StrConv(moveData.DamageClass.Name, VbStrConv.ProperCase),
                        Me.Font,
                        sf,
                        New Padding,
                        False,
                        False,
                        False)

                sf.LineAlignment = StringAlignment.Near
                sf.Alignment = StringAlignment.Near

                Using bold As New Font(Me.Font, FontStyle.Bold)
                    e.Graphics.DrawString(moveData.NameFormatted, bold, b, New PointF(34, 2))
                End Using
                e.Graphics.DrawString(If(moveData.Power.HasValue, moveData.Power.Value, "---"), Me.Font, b, New Point(Width - 100, 2))
                e.Graphics.DrawString(If(moveData.Accuracy.HasValue, moveData.Accuracy.Value & "%", "---%"), Me.Font, b, New Point(Width - 65, 2))
                e.Graphics.DrawString(If(moveData.Pp.HasValue, moveData.Pp.Value, "0"), Me.Font, b, New Point(Width - 18, 2))

                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Center

                RoundedButton.RoundedButtonRender(
                        e,
                        levelRect,
                        20,
                        Color.FromArgb(255, 111, 111, 111),
                        Nothing,
                        ForeColor,
                        _lvl,
                        Me.Font,
                        sf,
                        New Padding,
                        False,
                        False,
                        False)

                Dim effect = moveData.EffectEntries.FirstOrDefault
                If effect IsNot Nothing Then e.Graphics.DrawString(effect.ShortEffect, Me.Font, b, New Rectangle(2, 52, Width - 2, 128))


            End Using 'sf
        End Using 'b

    End Sub

    Protected Overrides Async Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        ' Before LoadItem has been called, the badges are not drawn and clicks do nothing.
        If _moveData Is Nothing Then Return

        If buttonTypeRect.Contains(e.Location) Then
            Dim ts As New Threading.CancellationTokenSource()
            ' This fetches the type's own damage class and shows its English description. If the
            ' type has none, nothing is shown; a failed request shows its error.
            Try
                Dim typeData = Await _client.GetResourceByUrlAsync(Of PokeApiNet.Type)(_moveData.Type.Url, ts.Token)
                If typeData.MoveDamageClass IsNot Nothing Then
                    Dim dmg = Await _client.GetResourceByUrlAsync(Of MoveDamageClass)(typeData.MoveDamageClass.Url, ts.Token)

                    MsgBox(dmg.Descriptions.Where(Function(a) a.Language.Name = "en").FirstOrDefault.Description)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        If buttonClassRect.Contains(e.Location) Then
            Select Case _moveData.DamageClass.Name
                Case "status"
                    MsgBox("No damage")
                Case "physical"
                    MsgBox("Physical damage, controlled by Attack and Defense")
                Case "special"
                    MsgBox("Special damage, controlled by Special Attack and Special Defense")
            End Select

        End If

    End Sub
End Class

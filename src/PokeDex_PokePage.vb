''' <summary>
''' Holds two overridable flags for a page: whether back navigation is allowed (True by default) and
''' whether the page goes into history (False by default). OnNavigateBack raises NavigateBack with
''' FormClosingEventArgs, which carry a Cancel flag for handlers to set. On each WM_PAINT message
''' (&amp;HF), the page invalidates every direct child control and repaints it at once, before its
''' own base painting runs.
''' </summary>
Public Class PokeDex_PokePage

    Private _canBack As Boolean = True
    Private _canHistory As Boolean

    Sub New()
        InitializeComponent()
    End Sub

    Overridable Property CanNavigateBack As Boolean
        Set(value As Boolean)
            _canBack = value
        End Set
        Get
            Return _canBack
        End Get
    End Property
    Overridable Property IncludeInHistory As Boolean
        Set(value As Boolean)
            _canHistory = value
        End Set
        Get
            Return _canHistory
        End Get
    End Property


    Protected Overrides Sub OnForeColorChanged(e As EventArgs)
        MyBase.OnForeColorChanged(e)
    End Sub

    Public Event NavigateBack As FormClosingEventHandler
    Protected Friend Overridable Sub OnNavigateBack(e As FormClosingEventArgs)
        RaiseEvent NavigateBack(Me, e)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = &HF Then
            For Each ctrl As Control In Me.Controls
                ctrl.Invalidate()
                ctrl.Update()
            Next
        End If
        MyBase.WndProc(m)
    End Sub

End Class

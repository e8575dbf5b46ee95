' Shows a clickable text header that behaves like a radio button among the RadioHeader controls
' that share its parent. The checked header's text is drawn bold. Checking one header clears its
' siblings through InternalChecked, which changes state without touching other controls. Text
' alignment lives only in a StringFormat that both TextAlign and OnPaint use.
Imports System.ComponentModel

Public Class RadioHeader
    Inherits UserControl

    Sub New()
        ' StandardClick lets OnClick run, and ResizeRedraw repaints the whole control on resize so
        ' aligned text moves with the new bounds.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.StandardClick Or ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.CacheText, True)
        Cursor = Cursors.Hand
    End Sub
#Region " Properties "

    ''' <summary>
    ''' Displays the Control Text
    ''' </summary>
    <Browsable(True)>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <Bindable(True)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
            ' The control paints its own text, so it must redraw when the text changes.
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' This StringFormat is the only store of the alignment; TextAlign reads and writes it
    ''' directly. Centre/centre reads back as MiddleCenter, matching DefaultValue.
    ''' </summary>
    Private _sf As New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoClip Or StringFormatFlags.FitBlackBox}

    ''' <summary>
    ''' Gets/Sets the text alignment
    ''' </summary>
    <Browsable(True)>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <Category("Appearance")>
    <Bindable(True)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    <DefaultValue(ContentAlignment.MiddleCenter)>
    Public Property TextAlign() As ContentAlignment
        Get
            ' The line alignment picks the row: Center is Middle, Far is Bottom, and anything else
            ' is Top. Within each row, Center and Far map to Center and Right, and anything else
            ' to Left. For example, Near with Far reads back as BottomLeft.
            If _sf.LineAlignment = StringAlignment.Center Then
                If _sf.Alignment = StringAlignment.Center Then Return ContentAlignment.MiddleCenter
                If _sf.Alignment = StringAlignment.Far Then Return ContentAlignment.MiddleRight
                Return ContentAlignment.MiddleLeft
            ElseIf _sf.LineAlignment = StringAlignment.Far Then
                If _sf.Alignment = StringAlignment.Center Then Return ContentAlignment.BottomCenter
                If _sf.Alignment = StringAlignment.Far Then Return ContentAlignment.BottomRight
                Return ContentAlignment.BottomLeft
            Else
                If _sf.Alignment = StringAlignment.Center Then Return ContentAlignment.TopCenter
                If _sf.Alignment = StringAlignment.Far Then Return ContentAlignment.TopRight
                Return ContentAlignment.TopLeft
            End If
        End Get
        Set(ByVal value As ContentAlignment)
            ' Only the nine single ContentAlignment values are matched. Any other value leaves the
            ' StringFormat as it was, but the control still repaints.
            Select Case value
                Case ContentAlignment.BottomCenter
                    _sf.Alignment = StringAlignment.Center
                    _sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.BottomLeft
                    _sf.Alignment = StringAlignment.Near
                    _sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.BottomRight
                    _sf.Alignment = StringAlignment.Far
                    _sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.MiddleCenter
                    _sf.Alignment = StringAlignment.Center
                    _sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.MiddleLeft
                    _sf.Alignment = StringAlignment.Near
                    _sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.MiddleRight
                    _sf.Alignment = StringAlignment.Far
                    _sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.TopCenter
                    _sf.Alignment = StringAlignment.Center
                    _sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.TopLeft
                    _sf.Alignment = StringAlignment.Near
                    _sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.TopRight
                    _sf.Alignment = StringAlignment.Far
                    _sf.LineAlignment = StringAlignment.Near
            End Select
            Invalidate()
        End Set

    End Property

    ''' <summary>
    ''' Use Transparency
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The bit is added with Or, so the styles set by the base class are kept. CreateParams
            ' is read when the window handle is created, so the style applies from then on.
            cp.ExStyle = cp.ExStyle Or 32 ' WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property

    Public Event CheckChanged As EventHandler
    ''' <summary>
    ''' The event argument can be Nothing, because InternalChecked passes Nothing.
    ''' </summary>
    Protected Friend Overridable Sub OnCheckChanged(e As EventArgs)
        RaiseEvent CheckChanged(Me, e)
    End Sub


    Private _checked As Boolean = False
    <Browsable(True)>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <Category("Appearance")>
    <Bindable(True)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Property Checked As Boolean
        Set(value As Boolean)
            ' This header is set first, then siblings are cleared when it is checked. Setting False
            ' leaves the other headers as they are. CheckChanged fires for every sibling, even one
            ' that was already unchecked.
            InternalChecked = value
            ' With no parent, only this header's state changes.
            If value AndAlso Me.Parent IsNot Nothing Then
                ' OfType skips sibling controls that are not RadioHeaders, and headers nested
                ' inside other containers are not reached.
                For Each ctrl As RadioHeader In Me.Parent.Controls.OfType(Of RadioHeader).Where(Function(a) a IsNot Me)
                    ctrl.InternalChecked = False
                    ctrl.Invalidate()
                Next
            End If
            Invalidate()
        End Set
        Get
            Return _checked
        End Get
    End Property

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        ' Clicking a header that is already checked does nothing, so a header cannot be unchecked
        ' by clicking it.
        If InternalChecked = False Then
            Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Friend, so sibling headers can be cleared without each one running the sibling loop in
    ''' Checked. It does not repaint, so callers must call Invalidate themselves.
    ''' </summary>
    Friend Property InternalChecked As Boolean
        Get
            Return _checked
        End Get
        Set(value As Boolean)
            _checked = value
            ' CheckChanged fires on every assignment, even when the value does not change.
            OnCheckChanged(Nothing)
        End Set
    End Property

#End Region

#Region " Draw Control "


    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)

        MyBase.OnPaintBackground(e)

    End Sub

    ''' <summary>
    ''' No background is drawn here; OnPaintBackground only calls the base, so what shows behind the
    ''' text comes from that base painting and the transparent window style.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

        Using b As New SolidBrush(ForeColor)
            If Not _checked Then
                e.Graphics.DrawString(Text, Font, b, ClientRectangle, _sf)
            Else
                ' A bold copy of the font is made on each paint of a checked header and disposed
                ' straight after drawing.
                Using font As New Font(Me.Font, FontStyle.Bold)
                    e.Graphics.DrawString(Text, font, b, ClientRectangle, _sf)
                End Using
            End If
        End Using

    End Sub


#End Region

End Class

' Adds a cue banner, the hint text an empty Windows edit control shows, to the standard TextBox by
' sending EM_SETCUEBANNER with BannerText once the native handle exists.
Imports System.Runtime.InteropServices

Public Class TextBoxEx : Inherits System.Windows.Forms.TextBox
    Private _BannerText As String
    Private Const EM_SETCUEBANNER As Int32 = &H1501
    Private Const EM_GETCUEBANNER As Int32 = &H1502

    <DllImport("user32.dll", CharSet:=CharSet.Auto)>
    Private Shared Function SendMessage(
        ByVal hWnd As System.IntPtr,
        ByVal msg As Int32, ByVal wParam As Int32,
        <MarshalAs(UnmanagedType.LPWStr)> ByVal lParam As String) As Int32
    End Function

    Sub New()
        BannerText = ""
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Property BannerText As String
        Get
            Return _BannerText
        End Get
        Set(ByVal value As String)
            _BannerText = value
        End Set
    End Property

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        MyBase.OnHandleCreated(e)

        ' The setter sends nothing, so BannerText must be set before the handle is created, or it
        ' takes effect only when the handle is recreated.
        SendMessage(Handle, EM_SETCUEBANNER, 0, BannerText)
    End Sub
End Class

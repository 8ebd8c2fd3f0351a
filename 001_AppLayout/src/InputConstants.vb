' Shared constants: Windows virtual-key codes for the arrow, numeric keypad, editing and modifier
' keys, and the command keywords that ContextMenuBuilder stores in menu icons' Text to name their
' actions.
Option Strict Off
Option Explicit On
''' <summary>
''' コマンドライン起動に使用する
''' 定数
''' </summary>
Public Class InputConstants

    ''' <summary>
    ''' Arrow keys use the consecutive codes &amp;H25 left, &amp;H26 up, &amp;H27 right and &amp;H28
    ''' down, listed here out of numeric order.
    ''' </summary>
    Public Const KeyRight As Integer = &H27
    Public Const KeyLeft As Integer = &H25
    Public Const KeyUp As Integer = &H26
    Public Const KeyDown As Integer = &H28


    ''' <summary>
    ''' Keypad digits are consecutive, so digit n is KeyNumpad0 + n, e.g. 7 gives &amp;H67.
    ''' </summary>
    Public Const KeyNumpad0 As Integer = &H60
    Public Const KeyNumpad1 As Integer = &H61
    Public Const KeyNumpad2 As Integer = &H62
    Public Const KeyNumpad3 As Integer = &H63
    Public Const KeyNumpad4 As Integer = &H64
    Public Const KeyNumpad5 As Integer = &H65
    Public Const KeyNumpad6 As Integer = &H66
    Public Const KeyNumpad7 As Integer = &H67
    Public Const KeyNumpad8 As Integer = &H68
    Public Const KeyNumpad9 As Integer = &H69
    Public Const KeyDecimal As Integer = &H6E


    Public Const KeyBackspace As Integer = &H8
    ''' <summary>
    ''' Written in decimal; 27 is &amp;H1B.
    ''' </summary>
    Public Const KeyEscape As System.Int32 = 27

    ''' <summary>
    ''' Left and right modifier keys each have their own code, one apart, with left first.
    ''' </summary>
    Public Const KeyLShift As Integer = &HA0 ''左Shift
    Public Const KeyRShift As Integer = &HA1 ''右Shift
    Public Const KeyLControl As Integer = &HA2 ''左Ctrl
    Public Const KeyRControl As Integer = &HA3 ''右Ctrl
    Public Const KeyLMenu As Integer = &HA4 ''左Alt
    Public Const KeyRMenu As Integer = &HA5 ''右Alt

    Public Const KeyScrollLock As Integer = &H91 ''ScrollLockキー
    Public Const KeyPause As Integer = &H13 ''Pauseキー
    Public Const KeyInsert As Integer = &H2D ''Insキー
    Public Const KeyNumLock As Integer = &H90 ''NumLockキー
    Public Const KeyHome As Integer = &H24 ''Homeキー

    ''' <summary>
    ''' Each keyword's value equals its own name.
    ''' </summary>
    Public Const Prospector As String = "Prospector"
    Public Const Backward As String = "Backward"
    Public Const Explorer As String = "Explorer"
    Public Const GotoConfig As String = "GotoConfig"
    Public Const ShowProperty As String = "ShowProperty"
    Public Const RefreshDynamicFolderIcon As String = "RefreshDynamicFolderIcon"
    Public Const MoveStartPosition As String = "MoveStartPosition"
End Class

' Stand-in for the maker's global mouse-hook library priterex.capture, which is not to be had.
' It observes the whole X display by polling libX11 on a timer: XQueryPointer for the pointer's
' position and buttons 1-3, XQueryKeymap for the keys, reported as Windows virtual-key codes. Wheel
' turns are taken over this program's own windows only, through an IMessageFilter. X buttons 1/2
' and wheel turns over other programs' windows can't be observed this way.
Imports System.Runtime.InteropServices

Namespace priterex.capture

    Public Class MouseCapture
        Implements IDisposable, IMessageFilter

        <Flags()> Public Enum MouseButtons
            None = 0
            Left = 1
            Right = 2
            Middle = 4
            XButton1 = 8
            XButton2 = 16
        End Enum

        Public Class MouseCaptureEventArgs
            Inherits EventArgs
            Public Property X As Integer
            Public Property Y As Integer
            ''' <summary>The button pressed or released; for moves, every button held.</summary>
            Public Property Button As MouseButtons
            ''' <summary>Wheel turn, 120 a notch, positive away from the user.</summary>
            Public Property Delta As Integer
            ''' <summary>The Windows virtual-key code of a key event.</summary>
            Public Property KeyCode As Integer
        End Class

        Public Event MouseMove(ByVal sender As Object, ByVal e As MouseCaptureEventArgs)
        Public Event MouseDown(ByVal sender As Object, ByVal e As MouseCaptureEventArgs)
        Public Event MouseUp(ByVal sender As Object, ByVal e As MouseCaptureEventArgs)
        Public Event MouseWheel(ByVal sender As Object, ByVal e As MouseCaptureEventArgs)
        Public Event KeyDown(ByVal sender As Object, ByVal e As MouseCaptureEventArgs)
        Public Event KeyUp(ByVal sender As Object, ByVal e As MouseCaptureEventArgs)

        ' Windows virtual-key code → X keysyms that stand for it.
        Private Shared ReadOnly KeySyms As New Dictionary(Of Integer, Integer()) From {
            {&H1B, {&HFF1B}}, {&H24, {&HFF50, &HFF95}}, {&H2D, {&HFF63, &HFF9E}}, {&H13, {&HFF13}},
            {&H90, {&HFF7F}}, {&H91, {&HFF14}}, {&HA0, {&HFFE1}}, {&HA1, {&HFFE2}},
            {&HA2, {&HFFE3}}, {&HA3, {&HFFE4}}, {&HA4, {&HFFE9}}, {&HA5, {&HFFEA, &HFE03}}}

        Private ReadOnly _timer As New Timer With {.Interval = 15}
        Private _display As IntPtr
        Private _keyCodes As New Dictionary(Of Integer, Integer())
        Private _buttons As MouseButtons
        Private _keys As New HashSet(Of Integer)
        Private _position As Drawing.Point

        Public Sub New()
            AddHandler _timer.Tick, AddressOf Poll
        End Sub

        Public Sub Start()
            If _display = IntPtr.Zero Then
                _display = XOpenDisplay(IntPtr.Zero)
                If _display <> IntPtr.Zero Then
                    For Each pair In KeySyms
                        _keyCodes(pair.Key) = pair.Value.Select(Function(s) CInt(XKeysymToKeycode(_display, New IntPtr(s)))).Where(Function(c) c <> 0).ToArray()
                    Next
                End If
            End If
            Application.AddMessageFilter(Me)
            _timer.Start()
        End Sub

        Public Sub [Stop]()
            _timer.Stop()
            Application.RemoveMessageFilter(Me)
        End Sub

        Private Sub Poll(ByVal sender As Object, ByVal e As EventArgs)
            If _display = IntPtr.Zero Then Return
            Dim root, child As IntPtr, rootX, rootY, winX, winY As Integer, mask As UInteger
            XQueryPointer(_display, XDefaultRootWindow(_display), root, child, rootX, rootY, winX, winY, mask)
            Dim buttons As MouseButtons = MouseButtons.None
            If (mask And &H100UI) <> 0 Then buttons = buttons Or MouseButtons.Left
            If (mask And &H200UI) <> 0 Then buttons = buttons Or MouseButtons.Middle
            If (mask And &H400UI) <> 0 Then buttons = buttons Or MouseButtons.Right
            Dim pos As New Drawing.Point(rootX, rootY)
            If pos <> _position Then
                _position = pos
                RaiseEvent MouseMove(Me, New MouseCaptureEventArgs With {.X = rootX, .Y = rootY, .Button = buttons})
            End If
            For Each b As MouseButtons In {MouseButtons.Left, MouseButtons.Right, MouseButtons.Middle}
                If (buttons And b) <> 0 AndAlso (_buttons And b) = 0 Then
                    RaiseEvent MouseDown(Me, New MouseCaptureEventArgs With {.X = rootX, .Y = rootY, .Button = b})
                ElseIf (buttons And b) = 0 AndAlso (_buttons And b) <> 0 Then
                    RaiseEvent MouseUp(Me, New MouseCaptureEventArgs With {.X = rootX, .Y = rootY, .Button = b})
                End If
            Next
            _buttons = buttons

            Dim keymap(31) As Byte
            XQueryKeymap(_display, keymap)
            For Each pair In _keyCodes
                Dim down As Boolean = pair.Value.Any(Function(c) (keymap(c \ 8) And (1 << (c Mod 8))) <> 0)
                If down AndAlso _keys.Add(pair.Key) Then
                    RaiseEvent KeyDown(Me, New MouseCaptureEventArgs With {.X = rootX, .Y = rootY, .KeyCode = pair.Key})
                ElseIf Not down AndAlso _keys.Remove(pair.Key) Then
                    RaiseEvent KeyUp(Me, New MouseCaptureEventArgs With {.X = rootX, .Y = rootY, .KeyCode = pair.Key})
                End If
            Next
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Const WM_MOUSEWHEEL As Integer = &H20A
            If m.Msg = WM_MOUSEWHEEL Then
                Dim delta As Integer = CInt(m.WParam.ToInt64() << 32 >> 48) ' the high word, signed
                RaiseEvent MouseWheel(Me, New MouseCaptureEventArgs With {.X = Cursor.Position.X, .Y = Cursor.Position.Y, .Delta = delta})
            End If
            Return False
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            [Stop]()
            _timer.Dispose()
            If _display <> IntPtr.Zero Then XCloseDisplay(_display)
            _display = IntPtr.Zero
        End Sub

        <DllImport("libX11.so.6")> Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XCloseDisplay(ByVal display As IntPtr) As Integer
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XDefaultRootWindow(ByVal display As IntPtr) As IntPtr
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XQueryPointer(ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef child As IntPtr, ByRef rootX As Integer, ByRef rootY As Integer, ByRef winX As Integer, ByRef winY As Integer, ByRef mask As UInteger) As Boolean
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XQueryKeymap(ByVal display As IntPtr, <Out()> ByVal keys As Byte()) As Integer
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XKeysymToKeycode(ByVal display As IntPtr, ByVal keysym As IntPtr) As Byte
        End Function
    End Class

End Namespace

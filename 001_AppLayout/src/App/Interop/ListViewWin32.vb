' Attaches the native image list held by a ShellIconExtractor to a WinForms ListView or TreeView
' by sending the control's set-image-list message directly. The slot for the list is picked from
' the extractor's icon size and a state-list flag.
Option Strict Off
Option Explicit On
Imports App.Layout
Imports System.Runtime.InteropServices

Namespace Global.App.Interop
Public Class ListViewWin32
    ''' <summary>
    ''' All four parameters are IntPtr, so window and image-list handles pass at native pointer
    ''' width.
    ''' </summary>
    <DllImport("user32", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    Private Const LVM_FIRST As Integer = &H1000
    Private Const LVM_SETIMAGELIST As Integer = LVM_FIRST + 3
    Private Const LVSIL_NORMAL As Integer = 0
    Private Const LVSIL_SMALL As Integer = 1
    Private Const LVSIL_STATE As Integer = 2

    Private Const TV_FIRST As Integer = &H1100
    Private Const TVM_SETIMAGELIST As Integer = TV_FIRST + 9
    Private Const TVSIL_NORMAL As Integer = 0
    Private Const TVSIL_STATE As Integer = 2

    ''' <summary>
    ''' The slot starts as normal, becomes small when IconSize is 小, and the state flag overrides
    ''' both: IconSize 小 with useStateList True sends LVSIL_STATE (2).
    ''' </summary>
    Public Shared Sub SetListViewImageList(ByVal listView As ListView, ByVal extractor As ShellIconExtractor, ByVal useStateList As Boolean)
        Dim listKind As IntPtr = CType(LVSIL_NORMAL, IntPtr)


        ''Win32関数呼び出し
        If extractor.IconSize = AnchorMode.小 Then
            listKind = CType(LVSIL_SMALL, IntPtr)
        End If

        If useStateList Then
            listKind = CType(LVSIL_STATE, IntPtr)
        End If

        ListViewWin32.SendMessage(listView.Handle, LVM_SETIMAGELIST, listKind, extractor.ImageListHandle)
    End Sub
    ''' <summary>
    ''' Tree views get only the normal and state slots here, so IconSize is not consulted.
    ''' </summary>
    Public Shared Sub SetTreeViewImageList(ByVal treeView As System.Windows.Forms.TreeView, ByVal extractor As ShellIconExtractor, ByVal useStateList As Boolean)
        Dim listKind As IntPtr = CType(TVSIL_NORMAL, IntPtr)

        If useStateList Then
            listKind = CType(TVSIL_STATE, IntPtr)
        End If
        ListViewWin32.SendMessage(treeView.Handle, TVM_SETIMAGELIST, listKind, extractor.ImageListHandle)
    End Sub
End Class
End Namespace

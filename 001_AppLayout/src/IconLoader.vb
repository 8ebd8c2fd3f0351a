Imports System.Runtime.InteropServices
Imports System.Text.StringBuilder
Imports System.IntPtr
Imports System.Drawing

Module IconLoader
    Public Const ResourceConstant01 As Integer = 0
    Public Const ResourceConstant02 As Integer = 1
    Public Const ResourceConstant03 As Integer = 1
    Public Const ResourceConstant04 As Integer = 2
    Public Const ResourceConstant05 As Integer = 8
    Public Const ResourceConstant06 As Integer = 16
    Public Const RT_CURSOR As Integer = 1
    Public Const RT_BITMAP As Integer = 2
    Public Const RT_ICON As Integer = 3
    Public Const RT_MENU As Integer = 4
    Public Const RT_DIALOG As Integer = 5
    Public Const RT_STRING As Integer = 6
    Public Const RT_FONTDIR As Integer = 7
    Public Const RT_FONT As Integer = 8
    Public Const RT_ACCELERATOR As Integer = 9
    Public Const RT_RCDATA As Integer = 10
    Public Const RT_MESSAGETABLE As Integer = 11
    Public Const RT_GROUP_CURSOR As Integer = 12
    Public Const RT_GROUP_ICON As Integer = 14
    Public Const RT_VERSION As Integer = 16
    Public Const RT_DLGINCLUDE As Integer = 17
    Public Const RT_PLUGPLAY As Integer = 19
    Public Const RT_VXD As Integer = 20
    Public Const RT_ANICURSOR As Integer = 21
    Public Const RT_ANIICON As Integer = 22
    Public Const RT_HTML As Integer = 23
    Public Const RT_MANIFEST As Integer = 24

    Declare Function LoadLibraryEx Lib "kernel32.dll" Alias "LoadLibraryExA" (ByVal lpLibFileName As String, ByVal hFile As IntPtr, ByVal dwFlags As Integer) As IntPtr
    Declare Function FreeLibrary Lib "kernel32.dll" (ByVal hLibModule As IntPtr) As Boolean
    Declare Function EnumResourceNames Lib "kernel32.dll" Alias "EnumResourceNamesA" (ByVal hModule As IntPtr, ByVal lpszType As IntPtr, ByVal lpEnumFunc As ResourceNameCallback, ByVal lParam As IntPtr) As Boolean
    Declare Function FindResource Lib "kernel32.dll" Alias "FindResourceA" (ByVal hModule As IntPtr, ByVal lpName As IntPtr, ByVal lpType As IntPtr) As IntPtr
    Declare Function FindResource Lib "kernel32.dll" Alias "FindResourceA" (ByVal hModule As IntPtr, ByVal lpName As String, ByVal lpType As IntPtr) As IntPtr
    Declare Function LoadResource Lib "kernel32.dll" (ByVal hModule As IntPtr, ByVal hResInfo As IntPtr) As IntPtr
    Declare Function LockResource Lib "kernel32.dll" (ByVal hResData As IntPtr) As IntPtr
    Declare Function SizeofResource Lib "kernel32.dll" (ByVal hModule As IntPtr, ByVal hResInfo As IntPtr) As Integer
    Declare Function LookupIconIdFromDirectoryEx Lib "user32.dll" (ByVal presbits As IntPtr, ByVal fIcon As Integer, ByVal cxDesired As Integer, ByVal cyDesired As Integer, ByVal Flags As Integer) As Integer
    Declare Auto Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    <DllImport("user32.dll", SetLastError:=True)>
    Public Function CreateIconFromResourceEx(ByVal presbits As IntPtr, ByVal dwResSize As Integer, ByVal fIcon As Boolean, ByVal dwVer As Integer, ByVal cxDesired As Integer, ByVal cyDesired As Integer, ByVal Flags As Integer) As IntPtr
    End Function

    <DllImport("shell32.dll", EntryPoint:="FindExecutable")>
    Public Function FindExecutable(ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As System.Text.StringBuilder) As Integer
    End Function

    ''' <summary>
    ''' Cache keyed "File::Which::size", e.g. Which -30 at size 32 in shell32.dll gives
    ''' "shell32.dll::-30::32".
    ''' </summary>
    Private dict As New Dictionary(Of String, Icon)
    ''' <summary>
    ''' Counts icon groups from zero. When CurrentIndex reaches TargetIndex, the requested position,
    ''' it records that group's id or name in the shared state.
    ''' </summary>
    Function CollectResourceName(ByVal hInst As IntPtr, ByVal lpszType As IntPtr, ByVal lpszName As IntPtr, ByVal lParam As IntPtr) As Boolean
        Dim pdata As ResourceSearchState = GCHandle.FromIntPtr(lParam).Target ' Throws an exception if an invalid GCHandle was passed
        If pdata.CurrentIndex = pdata.TargetIndex Then
            pdata.Found = True
            ' save the ID of this icon resource. Resource ID's must be positive so if
            ' the high-word isn't zero, what we have is a pointer to a string.
            pdata.IsIntegerId = ((lpszName.ToInt64() And &HFFFF0000) = 0)
            If Not pdata.IsIntegerId Then
                ' if it's a string, save a copy of the string rather than the pointer we are given
                Dim s As String = Marshal.PtrToStringAnsi(lpszName)
                pdata.StringId = s
            Else
                ' it is an id, so save it in numeric format
                pdata.IntegerId = CUInt(lpszName.ToInt32() And &HFFFF)
            End If

            ' Stopping early makes EnumResourceNames report failure, so its return value cannot
            ' signal success; Found is what the caller reads.
            Return False ' stop enumerating
        End If

        pdata.CurrentIndex += 1
        Return True
    End Function

    ''' <summary>
    ''' Which &lt; 0 means resource id -Which; Which &gt;= 0 means a zero-based position among the
    ''' file's icon groups in enumeration order. Returns zero when the file cannot be loaded, no
    ''' group matches or no image fits size. The caller must DestroyIcon a non-zero handle.
    ''' </summary>
    Public Function LoadIconHandle(ByVal File As String, ByVal Which As Integer, ByVal size As Integer) As IntPtr
        ' icons are stored in groups. Start by getting an instance of the DLL or
        ' EXE containing the icon(s) we want to extract.
        Dim hMod As IntPtr = LoadLibraryEx(File, Nothing, 10)
        If hMod = Nothing Then Return Nothing

        Dim nid As ResourceSearchState = New ResourceSearchState
        Dim hResInfo As IntPtr, hResData As IntPtr, pResData As IntPtr, hIcon As IntPtr
        If Which < 0 Then
            ' if you already know the resource id, use that instead by setting the flag.
            nid.IsIntegerId = True
            ' Found is set without checking the file, so a missing id only shows up when
            ' FindResource returns zero.
            nid.IntegerId = CUInt(-Which)
            nid.Found = True
        Else
            nid.TargetIndex = Which
            nid.CurrentIndex = 0
            nid.Found = False

            ' go through the list of group icons calling our callback for each one.
            Dim gch As GCHandle = GCHandle.Alloc(nid)
            EnumResourceNames(hMod, New IntPtr(RT_GROUP_ICON), AddressOf CollectResourceName, GCHandle.ToIntPtr(gch))

            ' don't need the GCHandle any more
            gch.Free()

            ' if we didn't find it, then give up.
            If Not nid.Found Then
                ' Freed here because this early return never reaches the FreeLibrary at the end.
                FreeLibrary(hMod)
                Return Nothing
            End If
        End If

        ' now that we have its Name/ID, look for the resource
        If nid.IsIntegerId Then
            hResInfo = FindResource(hMod, New IntPtr(nid.IntegerId), New IntPtr(RT_GROUP_ICON))
        Else
            hResInfo = FindResource(hMod, nid.StringId, New IntPtr(RT_GROUP_ICON))
        End If

        ' only go on if the resource was found
        If hResInfo <> Nothing Then
            ' read the resource data
            hResData = LoadResource(hMod, hResInfo)
            pResData = LockResource(hResData)
            ' now get the id of the correct icon to load
            nid.IntegerId = CUInt(LookupIconIdFromDirectoryEx(pResData, True, size, size, 0))
            If nid.IntegerId <> 0 Then
                ' find the data for the icon
                hResInfo = FindResource(hMod, New IntPtr(nid.IntegerId), New IntPtr(RT_ICON))
                hResData = LoadResource(hMod, hResInfo)
                ' pResData points into the loaded module, so the icon is created from it before
                ' the FreeLibrary below releases the module.
                pResData = LockResource(hResData)

                ' use that to create the icon
                hIcon = CreateIconFromResourceEx(pResData, SizeofResource(hMod, hResInfo), True, &H30000, size, size, 0)
            End If
        End If

        ' release the DLL 
        FreeLibrary(hMod)

        Return hIcon
    End Function

    Public Function LoadIcon(ByVal File As String, ByVal Which As Integer, ByVal size As Integer) As Icon

        ' The file is part of the key, so each file keeps its own icons.
        Dim key As String = File & "::" & Which & "::" & size
        If dict.ContainsKey(key) Then
            Return dict(key)
        End If

        If File = Nothing OrElse File = "" Then
            File = "shell32.dll"
        End If

        Dim h As IntPtr = LoadIconHandle(File, Which, size)
        If h = Nothing Then Return Nothing
        ' Icon.FromHandle does not take ownership, so h is destroyed here by hand and the clone is
        ' what gets cached.
        Dim i As Icon = Icon.FromHandle(h)
        i = CType(i.Clone, Icon)
        DestroyIcon(h)

        dict.Add(key, i)
        Return i
    End Function

    ''' <summary>
    ''' Disposes every cached icon, including ones already handed to callers; those must not be used
    ''' after this. The next LoadIcon reloads from the file.
    ''' </summary>
    Public Sub ClearIconCache()
        For Each i As Icon In dict.Values
            i.Dispose()
            i = Nothing
        Next
        dict.Clear()
    End Sub

    ''' <summary>
    ''' Must stay a Class: GCHandle.Alloc on a Structure would box a copy, and the callback's
    ''' changes would never reach nid.
    ''' </summary>
    Public Class ResourceSearchState
        Public TargetIndex As Integer
        Public CurrentIndex As Integer
        Public Found As Boolean
        Public IsIntegerId As Boolean
        Public IntegerId As UInteger
        Public StringId As String
    End Class

    Public Delegate Function ResourceNameCallback(ByVal hInst As IntPtr, ByVal lpszType As IntPtr, ByVal lpszName As IntPtr, ByVal lParam As IntPtr) As Boolean

    Function FindExecutablePath(ByVal filename As String) As String
        Dim sb As New System.Text.StringBuilder(255)
        ' Results above 32 mean success; anything else yields an empty string.
        If (FindExecutable(filename, Nothing, sb) > 32) Then
            Return sb.ToString
        Else
            Return ""
        End If
    End Function

End Module

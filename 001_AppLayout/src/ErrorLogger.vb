' Appends one line of current time and message, comma-joined, to error.log in a fixed folder under
' the user's application data, creating the folder first, in Shift_JIS.
Imports System.IO
Imports System.Text
Public Class ErrorLogger
    Public Shared Sub LogError(ByVal message As String)
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Prospector"
        If Not File.Exists(folder) Then Directory.CreateDirectory(folder)

        ' ファイルを開く
        Dim writer As StreamWriter =
            New StreamWriter(folder + "\error.log", True,
            Encoding.GetEncoding("shift_jis"))

        writer.WriteLine(Now() & "," & message)

        writer.Close()
        writer.Dispose()

    End Sub
End Class

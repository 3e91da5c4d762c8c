''' <summary>
''' Starts the application and owns the loading of the language file: Main builds a Message, and if
''' its FileCheck is negative it shows a fixed English error and returns, because no localized text
''' exists yet. Otherwise it opens the RobotSettingTool form, unless another process with the same
''' name is already running. Message reads the single .msg file once, in its constructor, into a
''' key-to-text dictionary. Callers must test FileCheck before relying on GetMessage.
''' </summary>
Module Main

    Public Sub Main()
        Dim objMsg As Message = New Message
        Application.EnableVisualStyles()

        If objMsg.FileCheck < 0 Then
            MessageBox.Show("Failed to start this application. Required files do not exist or unnecessary files included.", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' The list includes the current process, so a count above one means another instance with
        ' this name is running; Main then returns without any message.
        If Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).Length > 1 Then
            ' 2重起動の場合は終了
        Else
            Application.Run(New RobotSettingTool)
        End If

    End Sub

End Module

Public Class Message

    Private ReadOnly _langFolder As String, _msgList As Dictionary(Of String, String)
    Private Const ErrorMsg As String = "#ERROR"
    Private _fileCheck As Integer = 0

    ReadOnly Property GetLangFolder() As String
        Get
            Return _langFolder
        End Get
    End Property

    ReadOnly Property FileCheck() As Integer
        Get
            Return _fileCheck
        End Get
    End Property

    Public Sub New()
        Dim msgLine As String

        _langFolder = My.Application.Info.DirectoryPath & "\language"
        _msgList = New Dictionary(Of String, String)

        If Not IO.Directory.Exists(GetLangFolder) Then
            _fileCheck = -1
            Exit Sub
        End If

        Dim files() As String = IO.Directory.GetFiles(GetLangFolder, "*.msg", IO.SearchOption.AllDirectories)
        ' Files in subfolders count too, so no .msg file and two .msg files anywhere under the
        ' folder both fail.
        If files.Length <> 1 Then
            _fileCheck = -1
            Exit Sub
        End If
        ' The file is read as UTF-16, and lines without an equals sign are skipped.
        Dim sr As New IO.StreamReader(files(0), System.Text.Encoding.GetEncoding("UTF-16"))
        While sr.Peek() >= 0
            msgLine = sr.ReadLine
            If msgLine.Contains("=") Then
                ' Splits at the first "=" only, so a value may itself contain "="; a repeated key
                ' takes the value of its last line.
                Dim msgSplit As String() = Split(msgLine, "=", 2)
                _msgList(msgSplit(0)) = msgSplit(1)
            End If
        End While
        sr.Close()
    End Sub

    Public Function GetMessage(ByVal msgID As String) As String
        ' An empty dictionary and an unknown key both give #ERROR. Keys match exactly, including
        ' case and any spaces left beside the equals sign.
        If _msgList.Count = 0 Then Return ErrorMsg
        For Each pair As KeyValuePair(Of String, String) In _msgList
            If pair.Key = msgID Then
                Return pair.Value
            End If
        Next
        Return ErrorMsg
    End Function

End Class

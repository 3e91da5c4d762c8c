Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The tests share one window system, the language folder and the data folder beside the exe.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the form as a user does: shows it, clicks its buttons and answers the dialog that a
''' click opens, through a WinForms Timer that finds that dialog in Application.OpenForms.
''' </summary>
Friend Module FormDriver

    ''' <summary>The folder of the exe, which holds language\ and data\ (the test output folder).</summary>
    Friend ReadOnly AppFolder As String = Path.GetDirectoryName(GetType(Global.RobotSettingTool.Message).Assembly.Location)

    ''' <summary>Shows the form as Application.Run does, so that its Load handler runs.</summary>
    Friend Function OpenForm() As Global.RobotSettingTool.RobotSettingTool
        Dim form As New Global.RobotSettingTool.RobotSettingTool()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Clicks the button, lets answer handle the dialog that the click opens, and returns that
    ''' dialog's message (Nothing if no dialog opened).
    ''' </summary>
    Friend Function ClickAndAnswer(button As Button, answer As Action(Of Form)) As String
        Dim shown As String = Nothing
        Dim owner As Form = button.FindForm()
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot owner AndAlso f.Visible)
                If dialog Is Nothing Then Return
                timer.Stop()
                ' Mono's MessageBox form keeps its message in this private field.
                Dim field As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                shown = If(field Is Nothing, dialog.Text, CStr(field.GetValue(dialog)))
                answer(dialog)
            End Sub
        timer.Start()
        Try
            button.PerformClick()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return shown
    End Function

    ''' <summary>Answers a message box with the given button.</summary>
    Friend Function Answer(result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    ''' <summary>
    ''' Picks folder in the folder dialog, which opens on the Documents folder, through its tree
    ''' as a user expands it, and clicks OK.
    ''' </summary>
    Friend Function ChooseFolder(folder As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim tree As TreeView = dialog.Controls.OfType(Of TreeView)().First()
                   Dim node As TreeNode = tree.SelectedNode
                   Dim documents As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                   For Each part As String In folder.Substring(documents.Length).Split(New Char() {Path.DirectorySeparatorChar}, StringSplitOptions.RemoveEmptyEntries)
                       node.Expand()
                       node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
                   Next
                   tree.SelectedNode = node
                   CType(dialog.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Makes a new test folder under parent, with the given subfolders inside it.</summary>
    Friend Function NewFolder(parent As String, ParamArray parts As String()) As String
        Dim folder As String = Path.Combine(parent, "RobotSettingToolTest_" & Guid.NewGuid().ToString("N"))
        For Each part As String In parts
            folder = Path.Combine(folder, part)
        Next
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>The text that the shipped language file holds for key.</summary>
    Friend Function LanguageText(key As String) As String
        Return New Global.RobotSettingTool.Message().GetMessage(key)
    End Function

End Module

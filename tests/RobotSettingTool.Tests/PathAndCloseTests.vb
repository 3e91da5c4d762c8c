Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit
Imports RobotSettingTool.Tests.FormDriver

Public Class PathAndCloseTests

    ' The folder dialog opens on the Documents folder, so the chosen folders are made there.
    Private ReadOnly _documents As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

    <Fact>
    Public Sub PathButton_PutsChosenFolderInBox()
        ' Made under Documents because ChooseFolder walks the dialog's tree from there.
        Dim folder As String = NewFolder(_documents)
        Try
            Using form = OpenForm()
                ClickAndAnswer(form.btnPath, ChooseFolder(folder))
                Assert.Equal(folder, form.txbPath.Text)
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub PathButton_KeepsTooLongFolder_AndOutputReportsIt()
        ' Two levels of 100 characters push the full path past 200 characters.
        Dim folder As String = NewFolder(_documents, New String("a"c, 100), New String("b"c, 100))
        Try
            Assert.True(folder.Length > 200)
            Using form = OpenForm()
                ClickAndAnswer(form.btnPath, ChooseFolder(folder))
                Assert.Equal(folder, form.txbPath.Text)
                ' The folder dialog accepts the long path, but Output refuses it with msg_pathOver
                ' and creates nothing inside it.
                Assert.Equal(LanguageText("msg_pathOver"), ClickAndAnswer(form.btnOutput, Answer(DialogResult.OK)))
                Assert.Empty(Directory.GetDirectories(folder))
            End Using
        Finally
            ' Two levels up is the top test folder that NewFolder made, so this removes both
            ' subfolders too.
            Directory.Delete(Path.GetDirectoryName(Path.GetDirectoryName(folder)), True)
        End Try
    End Sub

    <Fact>
    Public Sub CloseButton_ClosesOnlyOnYes()
        Using form = OpenForm()
            ' Answering No keeps the form open and not disposed; Yes must remove it from
            ' Application.OpenForms.
            Assert.Equal(LanguageText("msg_close"), ClickAndAnswer(form.btnClose, Answer(DialogResult.No)))
            Assert.False(form.IsDisposed)
            Assert.Contains(form, Application.OpenForms.Cast(Of Form)())

            ClickAndAnswer(form.btnClose, Answer(DialogResult.Yes))
            Assert.DoesNotContain(form, Application.OpenForms.Cast(Of Form)())
        End Using
    End Sub

End Class

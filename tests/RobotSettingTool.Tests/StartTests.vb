Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit
Imports RobotSettingTool.Tests.FormDriver

Public Class StartTests

    ''' <summary>
    ''' Gathers the Text of a control, the items of a ComboBox and the same for every descendant, so
    ''' a missing language key anywhere on the form is found.
    ''' </summary>
    Private Shared Function AllTexts(control As Control) As IEnumerable(Of String)
        Dim texts As New List(Of String) From {control.Text}
        If TypeOf control Is ComboBox Then texts.AddRange(CType(control, ComboBox).Items.Cast(Of String)())
        For Each child As Control In control.Controls
            texts.AddRange(AllTexts(child))
        Next
        Return texts
    End Function

    <Fact>
    Public Sub Load_ShowsLanguageFileTexts_FillsEveryList_AndChecksPick()
        Using form = OpenForm()
            Assert.Equal("Robot Setting Tool", form.Text)
            ' GetMessage returns "#ERROR" for an unknown key, so its absence shows every text was
            ' found in the language file.
            Assert.DoesNotContain(AllTexts(form), Function(t) t.Contains("#ERROR"))
            Assert.Equal(New String() {"Adept 6-axis", "FANUC 6-axis", "ABB 6-axis", "DENSO 6-axis", "DENSO 4-axis", "EPSON 4-axis"},
                         form.cmbSelectRobot.Items.Cast(Of String)())
            Assert.Equal(New String() {"Pick: Fixed, Place: Fixed", "Pick: Fixed, Place: On hand", "Pick: On hand, Place: Fixed", "Pick: On hand, Place: On hand"},
                         form.cmbCamPosPick_Place.Items.Cast(Of String)())
            Dim lists As ComboBox() = {form.cmbSelectRobot, form.cmbCamPosPick, form.cmbCamPosPlace, form.cmbCamPosPick_Place,
                                       form.cmbCamPosPick_GripCorr, form.cmbCamPosGripCorr_Place, form.cmbCamPosPick_GripCorr_Place}
            ' Counts follow the order of lists: 6 robots, 2 entries for each single-step list and
            ' 4 for the two combined ones.
            Assert.Equal(New Integer() {6, 2, 2, 4, 2, 2, 4}, lists.Select(Function(c) c.Items.Count))
            Assert.All(lists, Sub(c) Assert.Equal(0, c.SelectedIndex))
            Assert.True(form.rdoPick.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Message_RefusesMissingFolderOrSecondFile_AndReadsKeysWhole_LaterRepeatedKeyWins()
        Dim language As String = Path.Combine(AppFolder, "language")
        Dim aside As String = language & ".aside"
        ' With the folder moved aside, Message finds no language folder and reports -1.
        Directory.Move(language, aside)
        Try
            Assert.Equal(-1, New Global.RobotSettingTool.Message().FileCheck)

            Directory.CreateDirectory(Path.Combine(language, "sub"))
            ' Encoding.Unicode is UTF-16, matching the reader; the key repeats, and its second
            ' value contains "=".
            File.WriteAllText(Path.Combine(language, "Test.msg"), "msg_finish1=old" & vbCrLf & "msg_finish1=a=b" & vbCrLf, Text.Encoding.Unicode)
            File.WriteAllText(Path.Combine(language, "sub", "Second.msg"), "x=y", Text.Encoding.Unicode)
            ' The second file sits in a subfolder, yet the search covers subfolders, so the count
            ' is 2 and startup is refused.
            Assert.Equal(-1, New Global.RobotSettingTool.Message().FileCheck)

            File.Delete(Path.Combine(language, "sub", "Second.msg"))
            Dim message As New Global.RobotSettingTool.Message()
            Assert.Equal(0, message.FileCheck)
            ' The later line wins, and splitting at the first "=" only keeps "a=b" whole.
            Assert.Equal("a=b", message.GetMessage("msg_finish1"))
            Assert.Equal("#ERROR", message.GetMessage("msg_finish2"))
        Finally
            ' Removes the test folder before the shipped one is moved back, since the move needs
            ' the name free.
            If Directory.Exists(language) Then Directory.Delete(language, True)
            Directory.Move(aside, language)
        End Try
    End Sub

End Class

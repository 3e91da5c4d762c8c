Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit
Imports RobotSettingTool.Tests.FormDriver

Public Class OutputTests

    ''' <summary>
    ''' Each row gives the robot list index, the names of a radio button and its camera-position
    ''' combo inside grbSelectApp, an index in that combo, and the maker and FH data texts that the
    ''' copied placeholder files must hold; the first row, for example, expects the Adept program
    ''' and the 6axis/3d-zyz/positive/2 scene data.
    ''' </summary>
    <Theory>
    <InlineData(0, "rdoPick", "cmbCamPosPick", 1, "Adept", "6axis/3d-zyz/positive/2")>
    <InlineData(1, "rdoPick_GripCorr_Place", "cmbCamPosPick_GripCorr_Place", 3, "FANUC", "6axis/3d-zyx/positive/17")>
    <InlineData(4, "rdoPick_Place", "cmbCamPosPick_Place", 2, "DENSO", "4axis/2d/positive/8")>
    Public Sub Output_CopiesMakerProgramAndCameraPositionData(robot As Integer, radio As String, camPosList As String, camPos As Integer,
                                                               maker As String, fhData As String)
        ' A fresh temp folder per case, deleted in Finally even when an assertion fails.
        Dim folder As String = NewFolder(Path.GetTempPath())
        Try
            Using form = OpenForm()
                form.cmbSelectRobot.SelectedIndex = robot
                CType(form.grbSelectApp.Controls(radio), RadioButton).Checked = True
                CType(form.grbSelectApp.Controls(camPosList), ComboBox).SelectedIndex = camPos
                form.txbPath.Text = folder

                ' The finish message is two language entries joined by a newline, and OK closes it
                ' so the click returns.
                Assert.Equal(LanguageText("msg_finish1") & vbNewLine & LanguageText("msg_finish2"),
                             ClickAndAnswer(form.btnOutput, Answer(DialogResult.OK)))
            End Using
            ' Single fails unless the output made exactly one subfolder, whose name must be 14
            ' digits.
            Dim stamped As String = Directory.GetDirectories(folder).Single()
            Assert.Matches("^\d{14}$", Path.GetFileName(stamped))
            ' Trim drops any line ending stored in the placeholder file.
            Assert.Equal("Robot program template placeholder: " & maker,
                         File.ReadAllText(Path.Combine(stamped, "RobotProgram", "placeholder.txt")).Trim())
            Assert.Equal("FH scene data placeholder: " & fhData,
                         File.ReadAllText(Path.Combine(stamped, "FHdata", "placeholder.txt")).Trim())
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Output_ReportsEmptyOrMissingPath_AndMissingSourceData()
        Dim folder As String = NewFolder(Path.GetTempPath())
        ' The Adept program source, which the form's default first robot uses, is moved aside
        ' below to make the copy fail.
        Dim source As String = Path.Combine(AppFolder, "data", "RobotProgram", "Adept")
        Try
            Using form = OpenForm()
                ' The directory list before and after shows that an empty path creates nothing in
                ' the current directory.
                Dim before As String() = Directory.GetDirectories(Environment.CurrentDirectory)
                Assert.Equal(LanguageText("msg_pathNothing"), ClickAndAnswer(form.btnOutput, Answer(DialogResult.OK)))
                Assert.Equal(before, Directory.GetDirectories(Environment.CurrentDirectory))

                form.txbPath.Text = Path.Combine(folder, "missing")
                Assert.Equal(LanguageText("msg_pathNotFound"), ClickAndAnswer(form.btnOutput, Answer(DialogResult.OK)))
                ' A missing path must not be created either.
                Assert.Empty(Directory.GetDirectories(folder))

                Directory.Move(source, source & ".aside")
                form.txbPath.Text = folder
                Assert.Equal(LanguageText("msg_outputError"), ClickAndAnswer(form.btnOutput, Answer(DialogResult.OK)))
            End Using
        Finally
            ' The Exists check keeps a failure before the move from throwing here, and restoring
            ' leaves the shipped data for later tests.
            If Directory.Exists(source & ".aside") Then Directory.Move(source & ".aside", source)
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class

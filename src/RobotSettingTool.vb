' Copies prepared robot program and FH data folders from the application's data folder into a new
' time-stamped folder under a folder the user picks, choosing the source folders from the selected
' robot, application and camera position. RobotSettingTool_Load replaces the English MSG_ texts
' and control captions from the language file, and only then does DispLangUI fill the combo boxes
' and select their first items. btnOutput_Click validates the path with checkPath, creates the
' time-stamped folder and stores it in _outputpath, then reads robotNo and appNo and calls
' OutputRobotProgram and OutputFHdata. Both build their destinations from _outputpath, so it must
' be set first, and each reports failure with a negative return that the click handler turns into
' a message box.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO


''' <summary>
''' Robot setting tool Form class of view
''' </summary>
''' <remarks></remarks>
Partial Public Class RobotSettingTool


#Region "Const"
    ''
    ' Member variable
    ''
    ' Robot maker list
    Private ReadOnly _robotList As New List(Of String)(New String() {"Adept_6", "FANUC_6", "ABB_6", "DENSO_6", "DENSO_4", "EPSON_4"})
    ''' <summary>
    ''' These folder names are joined to the application directory to build source paths.
    ''' ROBOTPROGRAM and FHDATA also name the subfolders created inside each output folder.
    ''' </summary>
    Private Const DATA As String = "data"
    Private Const ROBOTPROGRAM As String = "RobotProgram"
    Private Const FHDATA As String = "FHdata"

    ''' <summary>
    ''' checkPath compares this only against the chosen folder's length, before the time stamp and
    ''' subfolder names are appended; a path of exactly 200 characters passes.
    ''' </summary>
    Const MaxLenPath As Integer = 200

    ''' <summary>
    ''' btnOutput_Click sets this on each output run, and OutputRobotProgram and OutputFHdata expect
    ''' it to hold the time-stamped folder created in that same run.
    ''' </summary>
    Dim _outputpath As String = Nothing

    ''
    ' Message
    ''
    Dim MSG_CHECK As String = "Check"
    ''' <summary>
    ''' Like MSG_CHECK, these English texts stay in use only when the language file could not be
    ''' read. Otherwise RobotSettingTool_Load overwrites each one, and a key missing from the file
    ''' turns it into #ERROR.
    ''' </summary>
    Dim MSG_ERROR As String = "Error"
    Dim MSG_CLOSE As String = "The application will shutdown. OK?"
    Dim MSG_OUTPUTERROR As String = "Failed to output data."
    Dim MSG_PATHNOTHING As String = "Cannot output. Output destination path is not entered."
    Dim MSG_PATHOVER As String = "Cannot output. Output destination path is too long."
    Dim MSG_PATHNOTFOUND As String = "Failed to output data. Output destination path does not exist."
    Dim MSG_NOTACCESS As String = "Failed to output data. No access permission to the output destination folder."
    Dim MSG_FINISH1 As String = "Outputting data is complete."
    ''' <summary>
    ''' This is empty by default and is shown on a second line after MSG_FINISH1 in the completion
    ''' message.
    ''' </summary>
    Dim MSG_FINISH2 As String = ""

    ''
    ' Application no
    ''
    Const PICK As Integer = 0
    ''' <summary>
    ''' GetAppNo produces these application numbers and GetAppCamPosNo switches on them. PICK is 0,
    ''' so only a negative value means no application was selected.
    ''' </summary>
    Const GRIP As Integer = 1
    Const PLACE As Integer = 2
    Const PICK_PLACE As Integer = 3
    Const PICK_GRIP As Integer = 4
    Const GRIP_PLACE As Integer = 5
    Const PICK_GRIP_PLACE As Integer = 6

    ' CameraPosition No
    Const PICK_FIX As Integer = 1
    ''' <summary>
    ''' GetAppCamPosNo returns these camera position numbers, and OutputFHdata uses the number's
    ''' decimal text as the last folder of its source path; for example, PICK_FIX_GRIP_FIX_PLACE_FIX
    ''' reads from a folder named 14.
    ''' </summary>
    Const PICK_ONHAND As Integer = 2
    Const GRIP_FIX As Integer = 3
    Const PLACE_FIX As Integer = 4
    Const PLACE_ONHAND As Integer = 5
    Const PICK_FIX_PLACE_FIX As Integer = 6
    Const PICK_FIX_PLACE_ONHAND As Integer = 7
    Const PICK_ONHAND_PLACE_FIX As Integer = 8
    Const PICK_ONHAND_PLACE_ONHAND As Integer = 9
    Const PICK_FIX_GRIP_FIX As Integer = 10
    Const PICK_ONHAND_GRIP_FIX As Integer = 11
    Const GRIP_FIX_PLACE_FIX As Integer = 12
    Const GRIP_FIX_PLACE_ONHAND As Integer = 13
    Const PICK_FIX_GRIP_FIX_PLACE_FIX As Integer = 14
    Const PICK_FIX_GRIP_FIX_PLACE_ONHAND As Integer = 15
    Const PICK_ONHAND_GRIP_FIX_PLACE_FIX As Integer = 16
    Const PICK_ONHAND_GRIP_FIX_PLACE_ONHAND As Integer = 17
#End Region

#Region "Initialization"
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>
    ''' Called first time
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RobotSettingTool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Get message when the form is loaded
        Dim langMessage As New Message()
        ' Dispplay UI messages on the form
        If langMessage.FileCheck = 0 Then
            ' FileCheck here comes from a new Message that rereads the language file. Each field
            ' takes the text for its key, and a missing key gives #ERROR rather than keeping the
            ' English default.
            MSG_CHECK = langMessage.GetMessage("msg_check")
            MSG_ERROR = langMessage.GetMessage("msg_error")
            MSG_CLOSE = langMessage.GetMessage("msg_close")
            MSG_OUTPUTERROR = langMessage.GetMessage("msg_outputError")
            MSG_PATHNOTHING = langMessage.GetMessage("msg_pathNothing")
            MSG_PATHOVER = langMessage.GetMessage("msg_pathOver")
            MSG_PATHNOTFOUND = langMessage.GetMessage("msg_pathNotFound")
            MSG_NOTACCESS = langMessage.GetMessage("msg_NotAccess")
            MSG_FINISH1 = langMessage.GetMessage("msg_finish1")
            MSG_FINISH2 = langMessage.GetMessage("msg_finish2")

            ' DispLangUI also adds every combo box item and checks rdoPick, so none of that
            ' happens without a readable language file.
            DispLangUI(langMessage)
        End If
    End Sub

    ''' <summary>
    ''' Display language UI 
    ''' </summary>
    ''' <param name="m"></param>
    ''' <remarks></remarks>
    Private Sub DispLangUI(ByVal m As Message)

        ' Each caption is looked up by a key equal to its control's name, and the form title uses
        ' the key RobotSettingTool.
        Me.Text = m.GetMessage("RobotSettingTool")
        lblSelectRobot.Text = m.GetMessage("lblSelectRobot")
        grbSelectApp.Text = m.GetMessage("grbSelectApp")
        lblCamPos.Text = m.GetMessage("lblCamPos")
        rdoPick.Text = m.GetMessage("rdoPick")
        rdoGripCorr.Text = m.GetMessage("rdoGripCorr")
        rdoPlace.Text = m.GetMessage("rdoPlace")
        rdoPick_GripCorr.Text = m.GetMessage("rdoPick_GripCorr")
        rdoPick_Place.Text = m.GetMessage("rdoPick_Place")
        rdoGripCorr_Place.Text = m.GetMessage("rdoGripCorr_Place")
        rdoPick_GripCorr_Place.Text = m.GetMessage("rdoPick_GripCorr_Place")
        lblCamPosGripCorr.Text = m.GetMessage("lblCamPosGripCorr")
        lblPath.Text = m.GetMessage("lblPath")
        btnOutput.Text = m.GetMessage("btnOutput")
        btnClose.Text = m.GetMessage("btnClose")

        ' cmbSelectRobot
        cmbSelectRobot.Items.Add(m.GetMessage("cmbSelectRobot_0"))
        ' Entry order matters because GetRobotNo returns the selected index and both output
        ' methods use it to index _robotList: entry 0 means Adept_6 and the sixth entry means
        ' EPSON_4. The keys skip _1, but only position counts.
        cmbSelectRobot.Items.Add(m.GetMessage("cmbSelectRobot_2"))
        cmbSelectRobot.Items.Add(m.GetMessage("cmbSelectRobot_3"))
        cmbSelectRobot.Items.Add(m.GetMessage("cmbSelectRobot_4"))
        cmbSelectRobot.Items.Add(m.GetMessage("cmbSelectRobot_5"))
        cmbSelectRobot.Items.Add(m.GetMessage("cmbSelectRobot_6"))
        cmbSelectRobot.SelectedIndex = 0

        ' cmbCamPosPick
        cmbCamPosPick.Items.Add(m.GetMessage("cmbCamPosPick_0"))
        cmbCamPosPick.Items.Add(m.GetMessage("cmbCamPosPick_1"))
        ' GetAppCamPosNo maps index 0 of this combo to PICK_FIX and index 1 to PICK_ONHAND.
        cmbCamPosPick.SelectedIndex = 0

        ' cmbCamPosPlace
        cmbCamPosPlace.Items.Add(m.GetMessage("cmbCamPosPlace_0"))
        cmbCamPosPlace.Items.Add(m.GetMessage("cmbCamPosPlace_1"))
        cmbCamPosPlace.SelectedIndex = 0

        ' cmbCamPosPick_Place
        cmbCamPosPick_Place.Items.Add(m.GetMessage("cmbCamPosPick_Place_0"))
        ' The four entries map, in this order, to PICK_FIX_PLACE_FIX, PICK_FIX_PLACE_ONHAND,
        ' PICK_ONHAND_PLACE_FIX and PICK_ONHAND_PLACE_ONHAND, so reordering them changes which FH
        ' data folder is copied.
        cmbCamPosPick_Place.Items.Add(m.GetMessage("cmbCamPosPick_Place_1"))
        cmbCamPosPick_Place.Items.Add(m.GetMessage("cmbCamPosPick_Place_2"))
        cmbCamPosPick_Place.Items.Add(m.GetMessage("cmbCamPosPick_Place_3"))
        cmbCamPosPick_Place.SelectedIndex = 0

        ' cmbCamPosPick_GripCorr
        cmbCamPosPick_GripCorr.Items.Add(m.GetMessage("cmbCamPosPick_GripCorr_0"))
        cmbCamPosPick_GripCorr.Items.Add(m.GetMessage("cmbCamPosPick_GripCorr_1"))
        cmbCamPosPick_GripCorr.SelectedIndex = 0

        ' cmbCamPosGripCorr_Place
        cmbCamPosGripCorr_Place.Items.Add(m.GetMessage("cmbCamPosGripCorr_Place_0"))
        cmbCamPosGripCorr_Place.Items.Add(m.GetMessage("cmbCamPosGripCorr_Place_1"))
        cmbCamPosGripCorr_Place.SelectedIndex = 0

        ' cmbCamPosPick_GripCorr_Place
        cmbCamPosPick_GripCorr_Place.Items.Add(m.GetMessage("cmbCamPosPick_GripCorr_Place_0"))
        ' As with the Pick and Place combo, these four entries map by index to the camera numbers
        ' 14 to 17.
        cmbCamPosPick_GripCorr_Place.Items.Add(m.GetMessage("cmbCamPosPick_GripCorr_Place_1"))
        cmbCamPosPick_GripCorr_Place.Items.Add(m.GetMessage("cmbCamPosPick_GripCorr_Place_2"))
        cmbCamPosPick_GripCorr_Place.Items.Add(m.GetMessage("cmbCamPosPick_GripCorr_Place_3"))
        cmbCamPosPick_GripCorr_Place.SelectedIndex = 0

        ' Checking rdoPick makes GetAppNo return PICK until the user chooses another application.
        rdoPick.Checked = True
        ' Because the box is read-only, a path can only arrive through the folder dialog in
        ' btnPath_Click.
        txbPath.ReadOnly = True
        Me.MaximizeBox = False
    End Sub
#End Region

#Region "Event"
    ''' <summary>
    ''' Click button to choose path
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPath.Click
        Using fd As New FolderBrowserDialog()
            ' The dialog opens at the current path when that folder exists, and otherwise at the
            ' user's Documents folder.
            If Directory.Exists(txbPath.Text) Then
                fd.SelectedPath = txbPath.Text
            Else
                fd.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            End If

            If (fd.ShowDialog() = DialogResult.OK) Then
                Dim checkRet As Integer
                Dim path As String = fd.SelectedPath
                checkRet = Me.checkPath(path)
                ' A path that checkPath finds too long (-1) is still shown here, and Output later
                ' rejects it with MSG_PATHOVER. Only -2, a folder that does not exist, clears the
                ' box.
                If checkRet = 0 Or checkRet = -1 Then
                    txbPath.Text = path
                Else
                    txbPath.Text = ""
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Click button to close
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The form closes only after a Yes answer.
        Dim result As DialogResult = MessageBox.Show(MSG_CLOSE, MSG_CHECK, MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Click button to output data
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutput.Click
        Dim appNo As Integer
        Dim checkRet As Integer
        Dim path As String
        Dim ret As Integer = 0
        Dim robotNo As Integer

        ' Check path
        path = txbPath.Text

        ' An empty box means no folder has been chosen yet, or btnPath_Click cleared it.
        If path.Length = 0 Then
            MessageBox.Show(MSG_PATHNOTHING, MSG_ERROR, MessageBoxButtons.OK)
            Return
        End If

        ' The path is checked again here because a too-long path may sit in the box, and the
        ' folder may have been removed since it was chosen.
        checkRet = Me.checkPath(path)
        If checkRet = -1 Then
            MessageBox.Show(MSG_PATHOVER, MSG_ERROR, MessageBoxButtons.OK)
            Return
        ElseIf checkRet = -2 Then
            MessageBox.Show(MSG_PATHNOTFOUND, MSG_ERROR, MessageBoxButtons.OK)
            Return
        End If

        Try
            ' Create output folder on the path above (yyyyMMddHHmmss)
            Me._outputpath = path + "\" + DateTime.Now.ToString("yyyyMMddHHmmss")
            ' Two runs within the same second produce the same name, so the second run stops here
            ' instead of writing into the first run's folder.
            If Not Directory.Exists(Me._outputpath) Then
                Directory.CreateDirectory(Me._outputpath)
            Else
                MessageBox.Show(MSG_OUTPUTERROR, MSG_ERROR, MessageBoxButtons.OK)
                Return
            End If

            ' Get robot maker from user's choice
            robotNo = Me.GetRobotNo()
            If robotNo < 0 Then
                MessageBox.Show(MSG_OUTPUTERROR, MSG_ERROR, MessageBoxButtons.OK)
                Return
            End If

            ' Get application from user's choice
            appNo = Me.GetAppNo()
            If appNo < 0 Then
                MessageBox.Show(MSG_OUTPUTERROR, MSG_ERROR, MessageBoxButtons.OK)
                Return
            End If

            ' Output data on the path (output folder) by robot No and application No
            ret += Me.OutputRobotProgram(robotNo)
            ret += Me.OutputFHdata(robotNo, appNo)

            If ret < 0 Then
                MessageBox.Show(MSG_OUTPUTERROR, MSG_ERROR, MessageBoxButtons.OK)
                Return
            End If

            MessageBox.Show(MSG_FINISH1 + vbNewLine + MSG_FINISH2, MSG_CHECK, MessageBoxButtons.OK)


        Catch ex As PathTooLongException
            ' CreateDirectory or CopyDirectory can still throw this when the full path, with time
            ' stamp and subfolders, is too long for the system, even after checkPath passed.
            MessageBox.Show(MSG_PATHOVER, MSG_ERROR, MessageBoxButtons.OK)
            Return
        Catch ex As UnauthorizedAccessException
            ' This is raised when the chosen folder or its new subfolders cannot be written.
            MessageBox.Show(MSG_NOTACCESS, MSG_ERROR, MessageBoxButtons.OK)
            Return
        Catch ex As Exception
            ' Any other exception, including one raised while copying, is shown as a general
            ' output failure.
            MessageBox.Show(MSG_OUTPUTERROR, MSG_ERROR, MessageBoxButtons.OK)
            Return
        End Try
    End Sub

#Region "Specific event"
    ''' <summary>
    ''' Click radio button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rdoXXX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPick.CheckedChanged, _
        rdoGripCorr.CheckedChanged, rdoPlace.CheckedChanged, rdoPick_GripCorr.CheckedChanged, rdoPick_Place.CheckedChanged, _
        rdoGripCorr_Place.CheckedChanged, rdoPick_GripCorr_Place.CheckedChanged
        ' This runs for the radio button that turns on and for the one that turns off, and in both
        ' cases it sets the sender's TabStop to False. A sender whose name matches no case is left
        ' unchanged.
        Select Case CType(sender, RadioButton).Name
            Case "rdoPick"
                rdoPick.TabStop = False
            Case "rdoGripCorr"
                rdoGripCorr.TabStop = False
            Case "rdoPlace"
                rdoPlace.TabStop = False
            Case "rdoPick_Place"
                rdoPick_Place.TabStop = False
            Case "rdoPick_GripCorr"
                rdoPick_GripCorr.TabStop = False
            Case "rdoGripCorr_Place"
                rdoGripCorr_Place.TabStop = False
            Case "rdoPick_GripCorr_Place"
                rdoPick_GripCorr_Place.TabStop = False
        End Select
    End Sub
#End Region
#End Region

#Region "Private method"
    ''' <summary>
    ''' Check output path
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' 0: OK
    ''' -1: path is too long
    ''' -2: path does not exist
    ''' </remarks>
    Private Function checkPath(path As String) As Integer
        ' First check length of path name
        If path.Length > MaxLenPath Then
            ' Length is tested first, so a path that is both too long and missing returns -1,
            ' which btnPath_Click still accepts.
            Return -1
        End If

        ' Check if path name exists
        If Not Directory.Exists(path) Then
            ' A path that names a file rather than a folder also returns -2.
            Return -2
        End If

        Return 0
    End Function


    ''' <summary>
    ''' Get robot No from form
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetRobotNo() As Integer
        ' SelectedIndex is -1 when no entry is selected, which btnOutput_Click treats as an error;
        ' otherwise it is 0 to 5, an index into _robotList.
        Return cmbSelectRobot.SelectedIndex
    End Function

    ''' <summary>
    ''' Get application No from form
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetAppNo() As Integer
        Dim ret As Integer

        ' The conditions are tested in this order and the first checked radio button wins; the
        ' result is -1 only when none is checked.
        If rdoPick.Checked Then
            ret = PICK
        ElseIf rdoGripCorr.Checked Then
            ret = GRIP
        ElseIf rdoPlace.Checked Then
            ret = PLACE
        ElseIf rdoPick_Place.Checked Then
            ret = PICK_PLACE
        ElseIf rdoPick_GripCorr.Checked Then
            ret = PICK_GRIP
        ElseIf rdoGripCorr_Place.Checked Then
            ret = GRIP_PLACE
        ElseIf rdoPick_GripCorr_Place.Checked Then
            ret = PICK_GRIP_PLACE
        Else
            ret = -1
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Get camera position No from form by application No
    ''' </summary>
    ''' <param name="appNo">Application No</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetAppCamPosNo(ByVal appNo As Integer) As Integer
        ' ret stays -1 whenever the relevant combo's index is outside the handled range, such as
        ' -1 when no entry is selected.
        Dim ret As Integer = -1
        If appNo < 0 Then
            Return -1
        End If

        Dim selIndex As Integer
        Select Case appNo
            Case PICK
                selIndex = cmbCamPosPick.SelectedIndex
                If selIndex = 0 Then
                    ret = PICK_FIX
                ElseIf selIndex = 1 Then
                    ret = PICK_ONHAND
                End If
            Case GRIP
                ' Fixed: ignore
                ret = GRIP_FIX
            Case PLACE
                selIndex = cmbCamPosPlace.SelectedIndex
                If selIndex = 0 Then
                    ret = PLACE_FIX
                ElseIf selIndex = 1 Then
                    ret = PLACE_ONHAND
                End If

            Case PICK_PLACE
                ' For example, PICK_PLACE with the third entry selected (index 2) returns
                ' PICK_ONHAND_PLACE_FIX, which is 8.
                selIndex = cmbCamPosPick_Place.SelectedIndex
                If selIndex = 0 Then
                    ret = PICK_FIX_PLACE_FIX
                ElseIf selIndex = 1 Then
                    ret = PICK_FIX_PLACE_ONHAND
                ElseIf selIndex = 2 Then
                    ret = PICK_ONHAND_PLACE_FIX
                ElseIf selIndex = 3 Then
                    ret = PICK_ONHAND_PLACE_ONHAND
                End If

            Case PICK_GRIP
                selIndex = cmbCamPosPick_GripCorr.SelectedIndex
                If selIndex = 0 Then
                    ret = PICK_FIX_GRIP_FIX
                ElseIf selIndex = 1 Then
                    ret = PICK_ONHAND_GRIP_FIX
                End If

            Case GRIP_PLACE
                selIndex = cmbCamPosGripCorr_Place.SelectedIndex
                If selIndex = 0 Then
                    ret = GRIP_FIX_PLACE_FIX
                ElseIf selIndex = 1 Then
                    ret = GRIP_FIX_PLACE_ONHAND
                End If

            Case PICK_GRIP_PLACE
                selIndex = cmbCamPosPick_GripCorr_Place.SelectedIndex
                If selIndex = 0 Then
                    ret = PICK_FIX_GRIP_FIX_PLACE_FIX
                ElseIf selIndex = 1 Then
                    ret = PICK_FIX_GRIP_FIX_PLACE_ONHAND
                ElseIf selIndex = 2 Then
                    ret = PICK_ONHAND_GRIP_FIX_PLACE_FIX
                ElseIf selIndex = 3 Then
                    ret = PICK_ONHAND_GRIP_FIX_PLACE_ONHAND
                End If

            Case Else
                ' An application number above 6 returns -1.
                Return -1
        End Select
        Return ret
    End Function

    ''' <summary>
    ''' Output data of robot control program from data folder to output folder treated by robot No
    ''' </summary>
    ''' <param name="robotNo">Robot maker No</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function OutputRobotProgram(ByVal robotNo As Integer) As Integer
        Dim source As String
        Dim RobotMaker As String
        Dim dest As String

        ' Get robotmaker from robotNo
        If robotNo >= 0 And robotNo < Me._robotList.Count Then
            ' Get robot name splited by "_" (Fanuc_6 -> Fanuc, etc)
            Dim str() As String = Me._robotList(robotNo).Split("_"c)
            ' Only the part before the underscore is kept, so DENSO_6 and DENSO_4 both give DENSO
            ' and share one source folder.
            RobotMaker = str(0) 'Fanuc
        Else
            Return -1
        End If

        ' Create RobotProgram folder in output path
        dest = Me._outputpath + "\" + ROBOTPROGRAM
        ' An existing RobotProgram folder in the output folder counts as a failure rather than
        ' being merged into.
        If Not Directory.Exists(dest) Then
            Directory.CreateDirectory(dest)
        Else
            Return -1
        End If

        ' Make program source path in data folder of robot maker
        source = My.Application.Info.DirectoryPath + "\" + DATA + "\" + ROBOTPROGRAM + "\" + RobotMaker

        ' The source is data\RobotProgram\ plus the maker under the application folder, and its
        ' contents are copied into dest. Because dest was created above, a missing source leaves
        ' an empty RobotProgram folder.
        If Not Directory.Exists(source) Then
            Return -1
        End If

        ' Copy data of robot program from data folder to RobotProgram folder in output folder
        My.Computer.FileSystem.CopyDirectory(source, dest)
        Return 0
    End Function

    ''' <summary>
    ''' Output data of FH from data folder to output folder treated by robot No and application
    ''' </summary>
    ''' <param name="robotNo">Robot maker No</param>
    ''' <param name="appNo">Application No</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function OutputFHdata(ByVal robotNo As Integer, ByVal appNo As Integer) As Integer
        Dim source As String
        Dim dest As String
        ' camPos is a String, so the Integer from GetAppCamPosNo becomes its decimal text, and the
        ' test below converts it back for the numeric comparison.
        Dim camPos As String
        Dim FH_3d As String = ""
        Dim RobotMaker As String
        Dim robotAxis As String
        Dim sign As String = ""

        ' Get camera position No to use
        camPos = Me.GetAppCamPosNo(appNo)
        If camPos < 0 Then
            Return -1
        End If

        ' Get robotmaker and robotAxis from robotNo
        If robotNo >= 0 And robotNo < Me._robotList.Count Then
            ' Get robot name and robot axis splited by "_" (Fanuc_6 -> Fanuc, 6)
            Dim str() As String = Me._robotList(robotNo).Split("_"c)

            RobotMaker = str(0)
            ' str(1) is the axis count, 6 or 4; every list entry has a single underscore, so
            ' Replace finds none to remove.
            robotAxis = str(1).Replace("_", "")
        Else
            Return -1
        End If

        ' Create FHdata folder in output path
        dest = Me._outputpath + "\" + FHDATA
        If Not Directory.Exists(dest) Then
            Directory.CreateDirectory(dest)
        Else
            Return -1
        End If

        If RobotMaker = "Adept" Then
            ' robotAxis is a String compared with a number, so the comparison is numeric after
            ' conversion.
            If robotAxis = 4 Then
                FH_3d = "2d"
                sign = "negative"

            ElseIf robotAxis = 6 Then
                FH_3d = "3d-zyz"
                sign = "positive"
            End If
        ElseIf RobotMaker = "FANUC" Or RobotMaker = "ABB" Or RobotMaker = "DENSO" Or RobotMaker = "EPSON" Then
            If robotAxis = 4 Then
                FH_3d = "2d"
                sign = "positive"
            ElseIf robotAxis = 6 Then
                FH_3d = "3d-zyx"
                sign = "positive"
            End If
        End If
        ' For example, 6 becomes 6axis, which is the first folder below FHdata in the source path.
        robotAxis = robotAxis + "axis"
        ' Make FHdata source path in data folder of robot maker and robot axis
        source = My.Application.Info.DirectoryPath + "\" + DATA + "\" + FHDATA + "\" + robotAxis + "\" + FH_3d + "\" + sign + "\" + camPos

        ' For example, FANUC_6 with Pick and Place and index 1 reads
        ' data\FHdata\6axis\3d-zyx\positive\7. As with RobotProgram, dest already exists here, so
        ' a missing source leaves an empty FHdata folder.
        If Not Directory.Exists(source) Then
            Return -1
        End If

        ' Copy FH data from data folder to FHdata folder in output folder
        My.Computer.FileSystem.CopyDirectory(source, dest)
        Return 0
    End Function



#End Region

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RobotSettingTool
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSelectRobot = New System.Windows.Forms.Label
        Me.cmbSelectRobot = New System.Windows.Forms.ComboBox
        Me.grbSelectApp = New System.Windows.Forms.GroupBox
        Me.cmbCamPosPick_GripCorr_Place = New System.Windows.Forms.ComboBox
        Me.cmbCamPosGripCorr_Place = New System.Windows.Forms.ComboBox
        Me.cmbCamPosPick_Place = New System.Windows.Forms.ComboBox
        Me.cmbCamPosPick_GripCorr = New System.Windows.Forms.ComboBox
        Me.rdoPick_GripCorr_Place = New System.Windows.Forms.RadioButton
        Me.rdoGripCorr_Place = New System.Windows.Forms.RadioButton
        Me.rdoPick_Place = New System.Windows.Forms.RadioButton
        Me.rdoPick_GripCorr = New System.Windows.Forms.RadioButton
        Me.rdoPlace = New System.Windows.Forms.RadioButton
        Me.lblCamPosGripCorr = New System.Windows.Forms.Label
        Me.cmbCamPosPlace = New System.Windows.Forms.ComboBox
        Me.rdoGripCorr = New System.Windows.Forms.RadioButton
        Me.cmbCamPosPick = New System.Windows.Forms.ComboBox
        Me.lblCamPos = New System.Windows.Forms.Label
        Me.rdoPick = New System.Windows.Forms.RadioButton
        Me.lblPath = New System.Windows.Forms.Label
        Me.txbPath = New System.Windows.Forms.TextBox
        Me.btnPath = New System.Windows.Forms.Button
        Me.btnOutput = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grbSelectApp.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSelectRobot
        '
        Me.lblSelectRobot.AutoSize = True
        Me.lblSelectRobot.Location = New System.Drawing.Point(40, 30)
        Me.lblSelectRobot.Name = "lblSelectRobot"
        Me.lblSelectRobot.Size = New System.Drawing.Size(102, 12)
        Me.lblSelectRobot.TabIndex = 0
        Me.lblSelectRobot.Text = "Select robot maker"
        '
        'cmbSelectRobot
        '
        Me.cmbSelectRobot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelectRobot.FormattingEnabled = True
        Me.cmbSelectRobot.Location = New System.Drawing.Point(300, 27)
        Me.cmbSelectRobot.Name = "cmbSelectRobot"
        Me.cmbSelectRobot.Size = New System.Drawing.Size(340, 20)
        Me.cmbSelectRobot.TabIndex = 1
        Me.cmbSelectRobot.TabStop = False
        Me.cmbSelectRobot.Tag = "1"
        '
        'grbSelectApp
        '
        Me.grbSelectApp.Controls.Add(Me.cmbCamPosPick_GripCorr_Place)
        Me.grbSelectApp.Controls.Add(Me.cmbCamPosGripCorr_Place)
        Me.grbSelectApp.Controls.Add(Me.cmbCamPosPick_Place)
        Me.grbSelectApp.Controls.Add(Me.cmbCamPosPick_GripCorr)
        Me.grbSelectApp.Controls.Add(Me.rdoPick_GripCorr_Place)
        Me.grbSelectApp.Controls.Add(Me.rdoGripCorr_Place)
        Me.grbSelectApp.Controls.Add(Me.rdoPick_Place)
        Me.grbSelectApp.Controls.Add(Me.rdoPick_GripCorr)
        Me.grbSelectApp.Controls.Add(Me.rdoPlace)
        Me.grbSelectApp.Controls.Add(Me.lblCamPosGripCorr)
        Me.grbSelectApp.Controls.Add(Me.cmbCamPosPlace)
        Me.grbSelectApp.Controls.Add(Me.rdoGripCorr)
        Me.grbSelectApp.Controls.Add(Me.cmbCamPosPick)
        Me.grbSelectApp.Controls.Add(Me.lblCamPos)
        Me.grbSelectApp.Controls.Add(Me.rdoPick)
        Me.grbSelectApp.Location = New System.Drawing.Point(40, 64)
        Me.grbSelectApp.Name = "grbSelectApp"
        Me.grbSelectApp.Size = New System.Drawing.Size(638, 336)
        Me.grbSelectApp.TabIndex = 0
        Me.grbSelectApp.TabStop = False
        Me.grbSelectApp.Text = "Select application"
        '
        'cmbCamPosPick_GripCorr_Place
        '
        Me.cmbCamPosPick_GripCorr_Place.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCamPosPick_GripCorr_Place.FormattingEnabled = True
        Me.cmbCamPosPick_GripCorr_Place.Location = New System.Drawing.Point(260, 286)
        Me.cmbCamPosPick_GripCorr_Place.Name = "cmbCamPosPick_GripCorr_Place"
        Me.cmbCamPosPick_GripCorr_Place.Size = New System.Drawing.Size(343, 20)
        Me.cmbCamPosPick_GripCorr_Place.TabIndex = 14
        Me.cmbCamPosPick_GripCorr_Place.TabStop = False
        '
        'cmbCamPosGripCorr_Place
        '
        Me.cmbCamPosGripCorr_Place.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCamPosGripCorr_Place.FormattingEnabled = True
        Me.cmbCamPosGripCorr_Place.Location = New System.Drawing.Point(260, 246)
        Me.cmbCamPosGripCorr_Place.Name = "cmbCamPosGripCorr_Place"
        Me.cmbCamPosGripCorr_Place.Size = New System.Drawing.Size(343, 20)
        Me.cmbCamPosGripCorr_Place.TabIndex = 13
        Me.cmbCamPosGripCorr_Place.TabStop = False
        '
        'cmbCamPosPick_Place
        '
        Me.cmbCamPosPick_Place.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCamPosPick_Place.FormattingEnabled = True
        Me.cmbCamPosPick_Place.Location = New System.Drawing.Point(260, 166)
        Me.cmbCamPosPick_Place.Name = "cmbCamPosPick_Place"
        Me.cmbCamPosPick_Place.Size = New System.Drawing.Size(343, 20)
        Me.cmbCamPosPick_Place.TabIndex = 11
        Me.cmbCamPosPick_Place.TabStop = False
        '
        'cmbCamPosPick_GripCorr
        '
        Me.cmbCamPosPick_GripCorr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCamPosPick_GripCorr.FormattingEnabled = True
        Me.cmbCamPosPick_GripCorr.Location = New System.Drawing.Point(260, 206)
        Me.cmbCamPosPick_GripCorr.Name = "cmbCamPosPick_GripCorr"
        Me.cmbCamPosPick_GripCorr.Size = New System.Drawing.Size(343, 20)
        Me.cmbCamPosPick_GripCorr.TabIndex = 12
        Me.cmbCamPosPick_GripCorr.TabStop = False
        '
        'rdoPick_GripCorr_Place
        '
        Me.rdoPick_GripCorr_Place.AutoSize = True
        Me.rdoPick_GripCorr_Place.Location = New System.Drawing.Point(20, 290)
        Me.rdoPick_GripCorr_Place.Name = "rdoPick_GripCorr_Place"
        Me.rdoPick_GripCorr_Place.Size = New System.Drawing.Size(179, 16)
        Me.rdoPick_GripCorr_Place.TabIndex = 8
        Me.rdoPick_GripCorr_Place.Text = "Pick + Grip Correction + Place"
        Me.rdoPick_GripCorr_Place.UseVisualStyleBackColor = True
        '
        'rdoGripCorr_Place
        '
        Me.rdoGripCorr_Place.AutoSize = True
        Me.rdoGripCorr_Place.Location = New System.Drawing.Point(20, 250)
        Me.rdoGripCorr_Place.Name = "rdoGripCorr_Place"
        Me.rdoGripCorr_Place.Size = New System.Drawing.Size(143, 16)
        Me.rdoGripCorr_Place.TabIndex = 7
        Me.rdoGripCorr_Place.Text = "Grip Correction + Place"
        Me.rdoGripCorr_Place.UseVisualStyleBackColor = True
        '
        'rdoPick_Place
        '
        Me.rdoPick_Place.AutoSize = True
        Me.rdoPick_Place.Location = New System.Drawing.Point(20, 170)
        Me.rdoPick_Place.Name = "rdoPick_Place"
        Me.rdoPick_Place.Size = New System.Drawing.Size(87, 16)
        Me.rdoPick_Place.TabIndex = 5
        Me.rdoPick_Place.Text = "Pick + Place"
        Me.rdoPick_Place.UseVisualStyleBackColor = True
        '
        'rdoPick_GripCorr
        '
        Me.rdoPick_GripCorr.AutoSize = True
        Me.rdoPick_GripCorr.Location = New System.Drawing.Point(20, 210)
        Me.rdoPick_GripCorr.Name = "rdoPick_GripCorr"
        Me.rdoPick_GripCorr.Size = New System.Drawing.Size(137, 16)
        Me.rdoPick_GripCorr.TabIndex = 6
        Me.rdoPick_GripCorr.Text = "Pick + Grip Correction"
        Me.rdoPick_GripCorr.UseVisualStyleBackColor = True
        '
        'rdoPlace
        '
        Me.rdoPlace.AutoSize = True
        Me.rdoPlace.Location = New System.Drawing.Point(20, 130)
        Me.rdoPlace.Name = "rdoPlace"
        Me.rdoPlace.Size = New System.Drawing.Size(51, 16)
        Me.rdoPlace.TabIndex = 4
        Me.rdoPlace.Text = "Place"
        Me.rdoPlace.UseVisualStyleBackColor = True
        '
        'lblCamPosGripCorr
        '
        Me.lblCamPosGripCorr.AutoSize = True
        Me.lblCamPosGripCorr.Location = New System.Drawing.Point(264, 92)
        Me.lblCamPosGripCorr.Name = "lblCamPosGripCorr"
        Me.lblCamPosGripCorr.Size = New System.Drawing.Size(33, 12)
        Me.lblCamPosGripCorr.TabIndex = 5
        Me.lblCamPosGripCorr.Text = "Fixed"
        '
        'cmbCamPosPlace
        '
        Me.cmbCamPosPlace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCamPosPlace.FormattingEnabled = True
        Me.cmbCamPosPlace.Location = New System.Drawing.Point(260, 126)
        Me.cmbCamPosPlace.Name = "cmbCamPosPlace"
        Me.cmbCamPosPlace.Size = New System.Drawing.Size(343, 20)
        Me.cmbCamPosPlace.TabIndex = 10
        Me.cmbCamPosPlace.TabStop = False
        '
        'rdoGripCorr
        '
        Me.rdoGripCorr.AutoSize = True
        Me.rdoGripCorr.Location = New System.Drawing.Point(20, 90)
        Me.rdoGripCorr.Name = "rdoGripCorr"
        Me.rdoGripCorr.Size = New System.Drawing.Size(101, 16)
        Me.rdoGripCorr.TabIndex = 3
        Me.rdoGripCorr.Text = "Grip Correction"
        Me.rdoGripCorr.UseVisualStyleBackColor = True
        '
        'cmbCamPosPick
        '
        Me.cmbCamPosPick.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCamPosPick.FormattingEnabled = True
        Me.cmbCamPosPick.Location = New System.Drawing.Point(260, 46)
        Me.cmbCamPosPick.Name = "cmbCamPosPick"
        Me.cmbCamPosPick.Size = New System.Drawing.Size(343, 20)
        Me.cmbCamPosPick.TabIndex = 9
        Me.cmbCamPosPick.TabStop = False
        '
        'lblCamPos
        '
        Me.lblCamPos.AutoSize = True
        Me.lblCamPos.Location = New System.Drawing.Point(258, 15)
        Me.lblCamPos.Name = "lblCamPos"
        Me.lblCamPos.Size = New System.Drawing.Size(88, 12)
        Me.lblCamPos.TabIndex = 0
        Me.lblCamPos.Text = "Camera position"
        '
        'rdoPick
        '
        Me.rdoPick.AutoSize = True
        Me.rdoPick.Location = New System.Drawing.Point(20, 50)
        Me.rdoPick.Name = "rdoPick"
        Me.rdoPick.Size = New System.Drawing.Size(45, 16)
        Me.rdoPick.TabIndex = 2
        Me.rdoPick.Text = "Pick"
        Me.rdoPick.UseVisualStyleBackColor = True
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.Location = New System.Drawing.Point(106, 426)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(65, 12)
        Me.lblPath.TabIndex = 0
        Me.lblPath.Text = "Output path"
        '
        'txbPath
        '
        Me.txbPath.Location = New System.Drawing.Point(177, 423)
        Me.txbPath.Name = "txbPath"
        Me.txbPath.Size = New System.Drawing.Size(269, 19)
        Me.txbPath.TabIndex = 15
        Me.txbPath.TabStop = False
        '
        'btnPath
        '
        Me.btnPath.Location = New System.Drawing.Point(442, 423)
        Me.btnPath.Name = "btnPath"
        Me.btnPath.Size = New System.Drawing.Size(38, 19)
        Me.btnPath.TabIndex = 16
        Me.btnPath.TabStop = False
        Me.btnPath.Text = "・・・"
        Me.btnPath.UseVisualStyleBackColor = True
        '
        'btnOutput
        '
        Me.btnOutput.Location = New System.Drawing.Point(486, 406)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(141, 53)
        Me.btnOutput.TabIndex = 17
        Me.btnOutput.TabStop = False
        Me.btnOutput.Text = "Output"
        Me.btnOutput.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(316, 494)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 18
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'RobotSettingTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(722, 536)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOutput)
        Me.Controls.Add(Me.btnPath)
        Me.Controls.Add(Me.txbPath)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.grbSelectApp)
        Me.Controls.Add(Me.cmbSelectRobot)
        Me.Controls.Add(Me.lblSelectRobot)
        Me.Name = "RobotSettingTool"
        Me.Text = "Robot Setting Tool"
        Me.grbSelectApp.ResumeLayout(False)
        Me.grbSelectApp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelectRobot As System.Windows.Forms.Label
    Friend WithEvents cmbSelectRobot As System.Windows.Forms.ComboBox
    Friend WithEvents grbSelectApp As System.Windows.Forms.GroupBox
    Friend WithEvents rdoPick As System.Windows.Forms.RadioButton
    Friend WithEvents rdoGripCorr As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCamPosPick As System.Windows.Forms.ComboBox
    Friend WithEvents lblCamPos As System.Windows.Forms.Label
    Friend WithEvents rdoPick_GripCorr As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPlace As System.Windows.Forms.RadioButton
    Friend WithEvents lblCamPosGripCorr As System.Windows.Forms.Label
    Friend WithEvents cmbCamPosPlace As System.Windows.Forms.ComboBox
    Friend WithEvents rdoGripCorr_Place As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPick_Place As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCamPosPick_GripCorr_Place As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCamPosGripCorr_Place As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCamPosPick_Place As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCamPosPick_GripCorr As System.Windows.Forms.ComboBox
    Friend WithEvents rdoPick_GripCorr_Place As System.Windows.Forms.RadioButton
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents txbPath As System.Windows.Forms.TextBox
    Friend WithEvents btnPath As System.Windows.Forms.Button
    Friend WithEvents btnOutput As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class

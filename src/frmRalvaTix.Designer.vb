<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRalvaTix
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRalvaTix))
        Me.btnClose = New System.Windows.Forms.Button
        Me.BrowseFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.btnChooseSource = New System.Windows.Forms.Button
        Me.btnDestination = New System.Windows.Forms.Button
        Me.btnFile = New System.Windows.Forms.Button
        Me.txtResults = New System.Windows.Forms.TextBox
        Me.lblBuild = New System.Windows.Forms.Label
        Me.lblStep01 = New System.Windows.Forms.Label
        Me.lblStep02 = New System.Windows.Forms.Label
        Me.lblLog = New System.Windows.Forms.Label
        Me.chkMoveFiles = New System.Windows.Forms.CheckBox
        Me.txtDestination = New System.Windows.Forms.TextBox
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.progFiler = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(348, 299)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(55, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnChooseSource
        '
        Me.btnChooseSource.Location = New System.Drawing.Point(379, 56)
        Me.btnChooseSource.Name = "btnChooseSource"
        Me.btnChooseSource.Size = New System.Drawing.Size(24, 20)
        Me.btnChooseSource.TabIndex = 3
        Me.btnChooseSource.Text = "..."
        Me.btnChooseSource.UseVisualStyleBackColor = True
        '
        'btnDestination
        '
        Me.btnDestination.Location = New System.Drawing.Point(379, 146)
        Me.btnDestination.Name = "btnDestination"
        Me.btnDestination.Size = New System.Drawing.Size(24, 20)
        Me.btnDestination.TabIndex = 6
        Me.btnDestination.Text = "..."
        Me.btnDestination.UseVisualStyleBackColor = True
        '
        'btnFile
        '
        Me.btnFile.Location = New System.Drawing.Point(272, 299)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(70, 23)
        Me.btnFile.TabIndex = 7
        Me.btnFile.Text = "Run Filer"
        Me.btnFile.UseVisualStyleBackColor = True
        '
        'txtResults
        '
        Me.txtResults.Location = New System.Drawing.Point(11, 200)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.Size = New System.Drawing.Size(392, 87)
        Me.txtResults.TabIndex = 8
        '
        'lblBuild
        '
        Me.lblBuild.AutoSize = True
        Me.lblBuild.Location = New System.Drawing.Point(345, 2)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(36, 13)
        Me.lblBuild.TabIndex = 9
        Me.lblBuild.Text = "Build -"
        '
        'lblStep01
        '
        Me.lblStep01.AutoSize = True
        Me.lblStep01.Location = New System.Drawing.Point(5, 27)
        Me.lblStep01.Name = "lblStep01"
        Me.lblStep01.Size = New System.Drawing.Size(35, 13)
        Me.lblStep01.TabIndex = 11
        Me.lblStep01.Text = "Step1"
        '
        'lblStep02
        '
        Me.lblStep02.AutoSize = True
        Me.lblStep02.Location = New System.Drawing.Point(5, 97)
        Me.lblStep02.Name = "lblStep02"
        Me.lblStep02.Size = New System.Drawing.Size(35, 13)
        Me.lblStep02.TabIndex = 14
        Me.lblStep02.Text = "Step2"
        '
        'lblLog
        '
        Me.lblLog.AutoSize = True
        Me.lblLog.Location = New System.Drawing.Point(9, 180)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(82, 13)
        Me.lblLog.TabIndex = 15
        Me.lblLog.Text = "Guidance / Log"
        '
        'chkMoveFiles
        '
        Me.chkMoveFiles.AutoSize = True
        Me.chkMoveFiles.Checked = Global.RalvaTix.My.MySettings.Default.movefiles
        Me.chkMoveFiles.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.RalvaTix.My.MySettings.Default, "movefiles", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkMoveFiles.Location = New System.Drawing.Point(13, 124)
        Me.chkMoveFiles.Name = "chkMoveFiles"
        Me.chkMoveFiles.Size = New System.Drawing.Size(77, 17)
        Me.chkMoveFiles.TabIndex = 10
        Me.chkMoveFiles.Text = "Move Files"
        Me.chkMoveFiles.UseVisualStyleBackColor = True
        '
        'txtDestination
        '
        Me.txtDestination.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.RalvaTix.My.MySettings.Default, "destination", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDestination.Location = New System.Drawing.Point(24, 147)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(379, 20)
        Me.txtDestination.TabIndex = 4
        Me.txtDestination.Text = Global.RalvaTix.My.MySettings.Default.destination
        '
        'txtSource
        '
        Me.txtSource.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.RalvaTix.My.MySettings.Default, "source", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSource.Location = New System.Drawing.Point(24, 56)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(379, 20)
        Me.txtSource.TabIndex = 1
        Me.txtSource.Text = Global.RalvaTix.My.MySettings.Default.source
        '
        'progFiler
        '
        Me.progFiler.Location = New System.Drawing.Point(97, 180)
        Me.progFiler.Name = "progFiler"
        Me.progFiler.Size = New System.Drawing.Size(306, 13)
        Me.progFiler.TabIndex = 16
        '
        'frmRalvaTix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 329)
        Me.Controls.Add(Me.progFiler)
        Me.Controls.Add(Me.lblLog)
        Me.Controls.Add(Me.lblStep02)
        Me.Controls.Add(Me.lblStep01)
        Me.Controls.Add(Me.chkMoveFiles)
        Me.Controls.Add(Me.lblBuild)
        Me.Controls.Add(Me.txtResults)
        Me.Controls.Add(Me.btnFile)
        Me.Controls.Add(Me.btnDestination)
        Me.Controls.Add(Me.txtDestination)
        Me.Controls.Add(Me.btnChooseSource)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRalvaTix"
        Me.Text = "RalvaTix"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents BrowseFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnChooseSource As System.Windows.Forms.Button
    Friend WithEvents btnDestination As System.Windows.Forms.Button
    Friend WithEvents txtDestination As System.Windows.Forms.TextBox
    Friend WithEvents btnFile As System.Windows.Forms.Button
    Friend WithEvents txtResults As System.Windows.Forms.TextBox
    Friend WithEvents lblBuild As System.Windows.Forms.Label
    Friend WithEvents chkMoveFiles As System.Windows.Forms.CheckBox
    Friend WithEvents lblStep01 As System.Windows.Forms.Label
    Friend WithEvents lblStep02 As System.Windows.Forms.Label
    Friend WithEvents lblLog As System.Windows.Forms.Label
    Friend WithEvents progFiler As System.Windows.Forms.ProgressBar

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FoundFile = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Done = New System.Windows.Forms.Label()
        Me.Killed = New System.Windows.Forms.Label()
        Me.Killing = New System.Windows.Forms.Label()
        Me.Deleted = New System.Windows.Forms.Label()
        Me.Deleting = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBoxUser = New System.Windows.Forms.TextBox()
        Me.infouser = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.win7 = New System.Windows.Forms.RadioButton()
        Me.FinishProgress = New System.Windows.Forms.ProgressBar()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PathShow = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Run = New System.Windows.Forms.Button()
        Me.runit = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.deleteagain = New System.Windows.Forms.Timer(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(750, 415)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 42)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Made by DevOne but DevTwo helped."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(752, 457)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(169, 52)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.youtube.com/devone"
        '
        'FoundFile
        '
        Me.FoundFile.AutoSize = True
        Me.FoundFile.Location = New System.Drawing.Point(-3, 16)
        Me.FoundFile.Name = "FoundFile"
        Me.FoundFile.Size = New System.Drawing.Size(228, 13)
        Me.FoundFile.TabIndex = 3
        Me.FoundFile.Text = "Text will show here after the program is started."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Done)
        Me.GroupBox1.Controls.Add(Me.Killed)
        Me.GroupBox1.Controls.Add(Me.Killing)
        Me.GroupBox1.Controls.Add(Me.Deleted)
        Me.GroupBox1.Controls.Add(Me.Deleting)
        Me.GroupBox1.Controls.Add(Me.FoundFile)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 389)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(736, 103)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Result"
        '
        'Done
        '
        Me.Done.AutoSize = True
        Me.Done.Location = New System.Drawing.Point(-3, 81)
        Me.Done.Name = "Done"
        Me.Done.Size = New System.Drawing.Size(228, 13)
        Me.Done.TabIndex = 8
        Me.Done.Text = "Text will show here after the program is started."
        '
        'Killed
        '
        Me.Killed.AutoSize = True
        Me.Killed.Location = New System.Drawing.Point(-3, 68)
        Me.Killed.Name = "Killed"
        Me.Killed.Size = New System.Drawing.Size(228, 13)
        Me.Killed.TabIndex = 7
        Me.Killed.Text = "Text will show here after the program is started."
        '
        'Killing
        '
        Me.Killing.AutoSize = True
        Me.Killing.Location = New System.Drawing.Point(-3, 55)
        Me.Killing.Name = "Killing"
        Me.Killing.Size = New System.Drawing.Size(228, 13)
        Me.Killing.TabIndex = 6
        Me.Killing.Text = "Text will show here after the program is started."
        '
        'Deleted
        '
        Me.Deleted.AutoSize = True
        Me.Deleted.Location = New System.Drawing.Point(-3, 42)
        Me.Deleted.Name = "Deleted"
        Me.Deleted.Size = New System.Drawing.Size(228, 13)
        Me.Deleted.TabIndex = 5
        Me.Deleted.Text = "Text will show here after the program is started."
        '
        'Deleting
        '
        Me.Deleting.AutoSize = True
        Me.Deleting.Location = New System.Drawing.Point(-3, 29)
        Me.Deleting.Name = "Deleting"
        Me.Deleting.Size = New System.Drawing.Size(228, 13)
        Me.Deleting.TabIndex = 4
        Me.Deleting.Text = "Text will show here after the program is started."
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(753, 301)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 55)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBoxUser
        '
        Me.TextBoxUser.Location = New System.Drawing.Point(13, 27)
        Me.TextBoxUser.Name = "TextBoxUser"
        Me.TextBoxUser.Size = New System.Drawing.Size(348, 20)
        Me.TextBoxUser.TabIndex = 6
        Me.TextBoxUser.Text = "8"
        '
        'infouser
        '
        Me.infouser.AutoSize = True
        Me.infouser.Location = New System.Drawing.Point(13, 8)
        Me.infouser.Name = "infouser"
        Me.infouser.Size = New System.Drawing.Size(313, 13)
        Me.infouser.TabIndex = 7
        Me.infouser.Text = "Write down your user name of your computer. (example, devone)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 343)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(366, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "After last step is complete, run gameranger from here. (Full game path below)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'win7
        '
        Me.win7.AutoSize = True
        Me.win7.Checked = True
        Me.win7.Location = New System.Drawing.Point(13, 71)
        Me.win7.Name = "win7"
        Me.win7.Size = New System.Drawing.Size(78, 17)
        Me.win7.TabIndex = 10
        Me.win7.TabStop = True
        Me.win7.Text = "Windows 7"
        Me.win7.UseVisualStyleBackColor = True
        '
        'FinishProgress
        '
        Me.FinishProgress.Location = New System.Drawing.Point(753, 362)
        Me.FinishProgress.Name = "FinishProgress"
        Me.FinishProgress.Size = New System.Drawing.Size(168, 50)
        Me.FinishProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.FinishProgress.TabIndex = 11
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(110, 71)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton2.TabIndex = 12
        Me.RadioButton2.Text = "Windows XP"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "What windows you use?"
        '
        'PathShow
        '
        Me.PathShow.Location = New System.Drawing.Point(12, 106)
        Me.PathShow.Name = "PathShow"
        Me.PathShow.Size = New System.Drawing.Size(349, 58)
        Me.PathShow.TabIndex = 14
        Me.PathShow.Text = "Path:"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(753, 470)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(168, 13)
        Me.LinkLabel2.TabIndex = 15
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "http://www.youtube.com/devtwo"
        '
        'AxShockwaveFlash1
        '
        Me.AxShockwaveFlash1.Enabled = True
        Me.AxShockwaveFlash1.Location = New System.Drawing.Point(367, 8)
        Me.AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        Me.AxShockwaveFlash1.OcxState = CType(resources.GetObject("AxShockwaveFlash1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxShockwaveFlash1.Size = New System.Drawing.Size(556, 287)
        Me.AxShockwaveFlash1.TabIndex = 16
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(12, 360)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(735, 20)
        Me.TextBox1.TabIndex = 17
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(641, 302)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(107, 23)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "Stop GameRanger"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Run
        '
        Me.Run.Enabled = False
        Me.Run.Location = New System.Drawing.Point(641, 331)
        Me.Run.Name = "Run"
        Me.Run.Size = New System.Drawing.Size(107, 23)
        Me.Run.TabIndex = 19
        Me.Run.Text = "Run GameRanger"
        Me.Run.UseVisualStyleBackColor = True
        '
        'runit
        '
        Me.runit.AutoSize = True
        Me.runit.BackColor = System.Drawing.Color.Red
        Me.runit.Location = New System.Drawing.Point(517, 335)
        Me.runit.Name = "runit"
        Me.runit.Size = New System.Drawing.Size(0, 13)
        Me.runit.TabIndex = 20
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(368, 301)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(267, 30)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "Check for newer version"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(865, 490)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "ver. 1.0"
        '
        'deleteagain
        '
        Me.deleteagain.Interval = 1
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(13, 302)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(345, 28)
        Me.Button4.TabIndex = 24
        Me.Button4.Text = "Delete RadCache when created"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(13, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(345, 101)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Our Clan"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(202, 53)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox1.TabIndex = 26
        Me.CheckBox1.Text = "Save username"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(202, 72)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox2.TabIndex = 27
        Me.CheckBox2.Text = "Start game at end"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(935, 504)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.runit)
        Me.Controls.Add(Me.Run)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.AxShockwaveFlash1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.PathShow)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.FinishProgress)
        Me.Controls.Add(Me.win7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.infouser)
        Me.Controls.Add(Me.TextBoxUser)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Stronghold Crusader Game Ranger Fix ""Waiting for host..."""
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents FoundFile As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Done As System.Windows.Forms.Label
    Friend WithEvents Killed As System.Windows.Forms.Label
    Friend WithEvents Killing As System.Windows.Forms.Label
    Friend WithEvents Deleted As System.Windows.Forms.Label
    Friend WithEvents Deleting As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxUser As System.Windows.Forms.TextBox
    Friend WithEvents infouser As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents win7 As System.Windows.Forms.RadioButton
    Friend WithEvents FinishProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PathShow As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents AxShockwaveFlash1 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Run As System.Windows.Forms.Button
    Friend WithEvents runit As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents deleteagain As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class

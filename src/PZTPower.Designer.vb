<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PZTPower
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PZTPower))
        Me.BtnOn = New System.Windows.Forms.Button()
        Me.BtnOFF = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TxtIP1 = New System.Windows.Forms.TextBox()
        Me.LblIP1 = New System.Windows.Forms.Label()
        Me.TxtIP2 = New System.Windows.Forms.TextBox()
        Me.LblIP2 = New System.Windows.Forms.Label()
        Me.TxtIP3 = New System.Windows.Forms.TextBox()
        Me.LblIP3 = New System.Windows.Forms.Label()
        Me.TxtIP4 = New System.Windows.Forms.TextBox()
        Me.LblIP4 = New System.Windows.Forms.Label()
        Me.TxtIP5 = New System.Windows.Forms.TextBox()
        Me.LblIP5 = New System.Windows.Forms.Label()
        Me.CBCount = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbCamera1 = New System.Windows.Forms.CheckBox()
        Me.cbCamera2 = New System.Windows.Forms.CheckBox()
        Me.cbCamera3 = New System.Windows.Forms.CheckBox()
        Me.cbCamera4 = New System.Windows.Forms.CheckBox()
        Me.cbCamera5 = New System.Windows.Forms.CheckBox()
        Me.btnPreset2 = New System.Windows.Forms.Button()
        Me.btnPreset3 = New System.Windows.Forms.Button()
        Me.btnPreset4 = New System.Windows.Forms.Button()
        Me.btnPreset1 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOn
        '
        Me.BtnOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOn.Location = New System.Drawing.Point(156, 23)
        Me.BtnOn.Name = "BtnOn"
        Me.BtnOn.Size = New System.Drawing.Size(102, 38)
        Me.BtnOn.TabIndex = 0
        Me.BtnOn.Text = "On"
        Me.BtnOn.UseVisualStyleBackColor = True
        '
        'BtnOFF
        '
        Me.BtnOFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOFF.Location = New System.Drawing.Point(156, 67)
        Me.BtnOFF.Name = "BtnOFF"
        Me.BtnOFF.Size = New System.Drawing.Size(102, 38)
        Me.BtnOFF.TabIndex = 1
        Me.BtnOFF.Text = "Off"
        Me.BtnOFF.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Camera_On_and_Off.My.Resources.Resources.ptz_small
        Me.PictureBox1.Location = New System.Drawing.Point(6, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(134, 143)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(156, 111)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(102, 38)
        Me.BtnSave.TabIndex = 5
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TxtIP1
        '
        Me.TxtIP1.Location = New System.Drawing.Point(336, 32)
        Me.TxtIP1.Name = "TxtIP1"
        Me.TxtIP1.Size = New System.Drawing.Size(84, 20)
        Me.TxtIP1.TabIndex = 6
        '
        'LblIP1
        '
        Me.LblIP1.AutoSize = True
        Me.LblIP1.Location = New System.Drawing.Point(277, 35)
        Me.LblIP1.Name = "LblIP1"
        Me.LblIP1.Size = New System.Drawing.Size(55, 13)
        Me.LblIP1.TabIndex = 3
        Me.LblIP1.Text = "Camera 1:"
        '
        'TxtIP2
        '
        Me.TxtIP2.Location = New System.Drawing.Point(336, 58)
        Me.TxtIP2.Name = "TxtIP2"
        Me.TxtIP2.Size = New System.Drawing.Size(84, 20)
        Me.TxtIP2.TabIndex = 8
        '
        'LblIP2
        '
        Me.LblIP2.AutoSize = True
        Me.LblIP2.Location = New System.Drawing.Point(277, 61)
        Me.LblIP2.Name = "LblIP2"
        Me.LblIP2.Size = New System.Drawing.Size(55, 13)
        Me.LblIP2.TabIndex = 7
        Me.LblIP2.Text = "Camera 2:"
        '
        'TxtIP3
        '
        Me.TxtIP3.Location = New System.Drawing.Point(336, 84)
        Me.TxtIP3.Name = "TxtIP3"
        Me.TxtIP3.Size = New System.Drawing.Size(84, 20)
        Me.TxtIP3.TabIndex = 10
        '
        'LblIP3
        '
        Me.LblIP3.AutoSize = True
        Me.LblIP3.Location = New System.Drawing.Point(277, 87)
        Me.LblIP3.Name = "LblIP3"
        Me.LblIP3.Size = New System.Drawing.Size(55, 13)
        Me.LblIP3.TabIndex = 9
        Me.LblIP3.Text = "Camera 3:"
        '
        'TxtIP4
        '
        Me.TxtIP4.Location = New System.Drawing.Point(336, 110)
        Me.TxtIP4.Name = "TxtIP4"
        Me.TxtIP4.Size = New System.Drawing.Size(84, 20)
        Me.TxtIP4.TabIndex = 12
        '
        'LblIP4
        '
        Me.LblIP4.AutoSize = True
        Me.LblIP4.Location = New System.Drawing.Point(277, 113)
        Me.LblIP4.Name = "LblIP4"
        Me.LblIP4.Size = New System.Drawing.Size(55, 13)
        Me.LblIP4.TabIndex = 11
        Me.LblIP4.Text = "Camera 4:"
        '
        'TxtIP5
        '
        Me.TxtIP5.Location = New System.Drawing.Point(336, 136)
        Me.TxtIP5.Name = "TxtIP5"
        Me.TxtIP5.Size = New System.Drawing.Size(84, 20)
        Me.TxtIP5.TabIndex = 14
        '
        'LblIP5
        '
        Me.LblIP5.AutoSize = True
        Me.LblIP5.Location = New System.Drawing.Point(277, 139)
        Me.LblIP5.Name = "LblIP5"
        Me.LblIP5.Size = New System.Drawing.Size(55, 13)
        Me.LblIP5.TabIndex = 13
        Me.LblIP5.Text = "Camera 5:"
        '
        'CBCount
        '
        Me.CBCount.FormattingEnabled = True
        Me.CBCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.CBCount.Location = New System.Drawing.Point(357, 6)
        Me.CBCount.Name = "CBCount"
        Me.CBCount.Size = New System.Drawing.Size(63, 21)
        Me.CBCount.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(277, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Camera Count"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnPreset2)
        Me.GroupBox1.Controls.Add(Me.btnPreset3)
        Me.GroupBox1.Controls.Add(Me.btnPreset4)
        Me.GroupBox1.Controls.Add(Me.btnPreset1)
        Me.GroupBox1.Controls.Add(Me.cbCamera5)
        Me.GroupBox1.Controls.Add(Me.cbCamera4)
        Me.GroupBox1.Controls.Add(Me.cbCamera3)
        Me.GroupBox1.Controls.Add(Me.cbCamera2)
        Me.GroupBox1.Controls.Add(Me.cbCamera1)
        Me.GroupBox1.Location = New System.Drawing.Point(426, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 159)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select the Camera and Position"
        '
        'cbCamera1
        '
        Me.cbCamera1.AutoSize = True
        Me.cbCamera1.Location = New System.Drawing.Point(6, 28)
        Me.cbCamera1.Name = "cbCamera1"
        Me.cbCamera1.Size = New System.Drawing.Size(15, 14)
        Me.cbCamera1.TabIndex = 22
        Me.cbCamera1.UseVisualStyleBackColor = True
        '
        'cbCamera2
        '
        Me.cbCamera2.AutoSize = True
        Me.cbCamera2.Location = New System.Drawing.Point(6, 55)
        Me.cbCamera2.Name = "cbCamera2"
        Me.cbCamera2.Size = New System.Drawing.Size(15, 14)
        Me.cbCamera2.TabIndex = 23
        Me.cbCamera2.UseVisualStyleBackColor = True
        '
        'cbCamera3
        '
        Me.cbCamera3.AutoSize = True
        Me.cbCamera3.Location = New System.Drawing.Point(6, 80)
        Me.cbCamera3.Name = "cbCamera3"
        Me.cbCamera3.Size = New System.Drawing.Size(15, 14)
        Me.cbCamera3.TabIndex = 24
        Me.cbCamera3.UseVisualStyleBackColor = True
        '
        'cbCamera4
        '
        Me.cbCamera4.AutoSize = True
        Me.cbCamera4.Location = New System.Drawing.Point(6, 106)
        Me.cbCamera4.Name = "cbCamera4"
        Me.cbCamera4.Size = New System.Drawing.Size(15, 14)
        Me.cbCamera4.TabIndex = 25
        Me.cbCamera4.UseVisualStyleBackColor = True
        '
        'cbCamera5
        '
        Me.cbCamera5.AutoSize = True
        Me.cbCamera5.Location = New System.Drawing.Point(6, 133)
        Me.cbCamera5.Name = "cbCamera5"
        Me.cbCamera5.Size = New System.Drawing.Size(15, 14)
        Me.cbCamera5.TabIndex = 26
        Me.cbCamera5.UseVisualStyleBackColor = True
        '
        'btnPreset2
        '
        Me.btnPreset2.Location = New System.Drawing.Point(50, 60)
        Me.btnPreset2.Name = "btnPreset2"
        Me.btnPreset2.Size = New System.Drawing.Size(75, 23)
        Me.btnPreset2.TabIndex = 30
        Me.btnPreset2.Text = "Position 2"
        Me.btnPreset2.UseVisualStyleBackColor = True
        '
        'btnPreset3
        '
        Me.btnPreset3.Location = New System.Drawing.Point(50, 87)
        Me.btnPreset3.Name = "btnPreset3"
        Me.btnPreset3.Size = New System.Drawing.Size(75, 23)
        Me.btnPreset3.TabIndex = 29
        Me.btnPreset3.Text = "Position 3"
        Me.btnPreset3.UseVisualStyleBackColor = True
        '
        'btnPreset4
        '
        Me.btnPreset4.Location = New System.Drawing.Point(50, 116)
        Me.btnPreset4.Name = "btnPreset4"
        Me.btnPreset4.Size = New System.Drawing.Size(75, 23)
        Me.btnPreset4.TabIndex = 28
        Me.btnPreset4.Text = "Position 4"
        Me.btnPreset4.UseVisualStyleBackColor = True
        '
        'btnPreset1
        '
        Me.btnPreset1.Location = New System.Drawing.Point(50, 32)
        Me.btnPreset1.Name = "btnPreset1"
        Me.btnPreset1.Size = New System.Drawing.Size(75, 23)
        Me.btnPreset1.TabIndex = 27
        Me.btnPreset1.Text = "Position 1"
        Me.btnPreset1.UseVisualStyleBackColor = True
        '
        'PZTPower
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 178)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CBCount)
        Me.Controls.Add(Me.TxtIP5)
        Me.Controls.Add(Me.LblIP5)
        Me.Controls.Add(Me.TxtIP4)
        Me.Controls.Add(Me.LblIP4)
        Me.Controls.Add(Me.TxtIP3)
        Me.Controls.Add(Me.LblIP3)
        Me.Controls.Add(Me.TxtIP2)
        Me.Controls.Add(Me.LblIP2)
        Me.Controls.Add(Me.TxtIP1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblIP1)
        Me.Controls.Add(Me.BtnOFF)
        Me.Controls.Add(Me.BtnOn)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PZTPower"
        Me.Text = "PZT Camera Power Control"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnOn As Button
    Friend WithEvents BtnOFF As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents TxtIP1 As TextBox
    Friend WithEvents LblIP1 As Label
    Friend WithEvents TxtIP2 As TextBox
    Friend WithEvents LblIP2 As Label
    Friend WithEvents TxtIP3 As TextBox
    Friend WithEvents LblIP3 As Label
    Friend WithEvents TxtIP4 As TextBox
    Friend WithEvents LblIP4 As Label
    Friend WithEvents TxtIP5 As TextBox
    Friend WithEvents LblIP5 As Label
    Friend WithEvents CBCount As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnPreset2 As Button
    Friend WithEvents btnPreset3 As Button
    Friend WithEvents btnPreset4 As Button
    Friend WithEvents btnPreset1 As Button
    Friend WithEvents cbCamera5 As CheckBox
    Friend WithEvents cbCamera4 As CheckBox
    Friend WithEvents cbCamera3 As CheckBox
    Friend WithEvents cbCamera2 As CheckBox
    Friend WithEvents cbCamera1 As CheckBox
End Class

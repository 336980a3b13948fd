<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.radPopup = New System.Windows.Forms.RadioButton()
        Me.radToast = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkAnonymousInfo = New System.Windows.Forms.CheckBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkEnableInternet = New System.Windows.Forms.CheckBox()
        Me.chkEnableUpdate = New System.Windows.Forms.CheckBox()
        Me.chkUpdateOnload = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(359, 261)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.radPopup)
        Me.TabPage1.Controls.Add(Me.radToast)
        Me.TabPage1.Controls.Add(Me.ShapeContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(351, 235)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Visual settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(298, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "seconds"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"3", "5", "10", "15", "20", "25", "30", "60"})
        Me.ComboBox1.Location = New System.Drawing.Point(234, 6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(58, 21)
        Me.ComboBox1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(150, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "show toasts for"
        '
        'radPopup
        '
        Me.radPopup.AutoSize = True
        Me.radPopup.Location = New System.Drawing.Point(9, 30)
        Me.radPopup.Name = "radPopup"
        Me.radPopup.Size = New System.Drawing.Size(136, 17)
        Me.radPopup.TabIndex = 0
        Me.radPopup.Text = "Use popup notifications"
        Me.radPopup.UseVisualStyleBackColor = True
        '
        'radToast
        '
        Me.radToast.AutoSize = True
        Me.radToast.Checked = True
        Me.radToast.Location = New System.Drawing.Point(9, 7)
        Me.radToast.Name = "radToast"
        Me.radToast.Size = New System.Drawing.Size(129, 17)
        Me.radToast.TabIndex = 0
        Me.radToast.TabStop = True
        Me.radToast.Text = "Use toast notifications"
        Me.radToast.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkAnonymousInfo)
        Me.TabPage2.Controls.Add(Me.lblInfo)
        Me.TabPage2.Controls.Add(Me.ShapeContainer2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(351, 235)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Privacy settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkAnonymousInfo
        '
        Me.chkAnonymousInfo.ForeColor = System.Drawing.Color.Red
        Me.chkAnonymousInfo.Location = New System.Drawing.Point(11, 195)
        Me.chkAnonymousInfo.Name = "chkAnonymousInfo"
        Me.chkAnonymousInfo.Size = New System.Drawing.Size(325, 40)
        Me.chkAnonymousInfo.TabIndex = 1
        Me.chkAnonymousInfo.Text = "Don't allow TelnoMex to collect anonymous information about my computer"
        Me.chkAnonymousInfo.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(9, 7)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(328, 185)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkEnableInternet)
        Me.TabPage3.Controls.Add(Me.chkEnableUpdate)
        Me.TabPage3.Controls.Add(Me.chkUpdateOnload)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(351, 235)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Connection settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkEnableInternet
        '
        Me.chkEnableInternet.AutoSize = True
        Me.chkEnableInternet.Checked = True
        Me.chkEnableInternet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableInternet.Location = New System.Drawing.Point(9, 53)
        Me.chkEnableInternet.Name = "chkEnableInternet"
        Me.chkEnableInternet.Size = New System.Drawing.Size(138, 17)
        Me.chkEnableInternet.TabIndex = 0
        Me.chkEnableInternet.Text = "Enable internet features"
        Me.chkEnableInternet.UseVisualStyleBackColor = True
        '
        'chkEnableUpdate
        '
        Me.chkEnableUpdate.AutoSize = True
        Me.chkEnableUpdate.Checked = True
        Me.chkEnableUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableUpdate.Location = New System.Drawing.Point(9, 30)
        Me.chkEnableUpdate.Name = "chkEnableUpdate"
        Me.chkEnableUpdate.Size = New System.Drawing.Size(136, 17)
        Me.chkEnableUpdate.TabIndex = 0
        Me.chkEnableUpdate.Text = "Enable update features"
        Me.chkEnableUpdate.UseVisualStyleBackColor = True
        '
        'chkUpdateOnload
        '
        Me.chkUpdateOnload.AutoSize = True
        Me.chkUpdateOnload.Checked = True
        Me.chkUpdateOnload.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUpdateOnload.Location = New System.Drawing.Point(9, 7)
        Me.chkUpdateOnload.Name = "chkUpdateOnload"
        Me.chkUpdateOnload.Size = New System.Drawing.Size(242, 17)
        Me.chkUpdateOnload.TabIndex = 0
        Me.chkUpdateOnload.Text = "Check for updates when the application starts"
        Me.chkUpdateOnload.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(266, 267)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save settings"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(4, 267)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(345, 229)
        Me.ShapeContainer1.TabIndex = 4
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 143
        Me.LineShape1.X2 = 143
        Me.LineShape1.Y1 = 0
        Me.LineShape1.Y2 = 235
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(345, 229)
        Me.ShapeContainer2.TabIndex = 2
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 351
        Me.LineShape2.Y1 = 190
        Me.LineShape2.Y2 = 190
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 298)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(375, 334)
        Me.MinimumSize = New System.Drawing.Size(375, 334)
        Me.Name = "frmSettings"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "title"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents radPopup As System.Windows.Forms.RadioButton
    Friend WithEvents radToast As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chkEnableInternet As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdateOnload As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents chkAnonymousInfo As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class

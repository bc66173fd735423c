<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setting
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Setting))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_SelectFolder = New System.Windows.Forms.Button()
        Me.LabelSavePath = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.GroupBox_Format = New System.Windows.Forms.GroupBox()
        Me.RB_AmPm = New System.Windows.Forms.RadioButton()
        Me.RB_24Hour = New System.Windows.Forms.RadioButton()
        Me.ChkBox_Week = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox_Format.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_SelectFolder)
        Me.GroupBox1.Controls.Add(Me.LabelSavePath)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(344, 64)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Save Path"
        '
        'Button_SelectFolder
        '
        Me.Button_SelectFolder.Location = New System.Drawing.Point(263, 35)
        Me.Button_SelectFolder.Name = "Button_SelectFolder"
        Me.Button_SelectFolder.Size = New System.Drawing.Size(75, 23)
        Me.Button_SelectFolder.TabIndex = 1
        Me.Button_SelectFolder.Text = "Open"
        Me.Button_SelectFolder.UseVisualStyleBackColor = True
        '
        'LabelSavePath
        '
        Me.LabelSavePath.AutoSize = True
        Me.LabelSavePath.Location = New System.Drawing.Point(7, 19)
        Me.LabelSavePath.Name = "LabelSavePath"
        Me.LabelSavePath.Size = New System.Drawing.Size(38, 12)
        Me.LabelSavePath.TabIndex = 0
        Me.LabelSavePath.Text = "Label1"
        '
        'Button_OK
        '
        Me.Button_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_OK.Location = New System.Drawing.Point(197, 153)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(75, 23)
        Me.Button_OK.TabIndex = 1
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Cancel.Location = New System.Drawing.Point(278, 153)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Button_Cancel.TabIndex = 2
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'GroupBox_Format
        '
        Me.GroupBox_Format.Controls.Add(Me.RB_AmPm)
        Me.GroupBox_Format.Controls.Add(Me.RB_24Hour)
        Me.GroupBox_Format.Controls.Add(Me.ChkBox_Week)
        Me.GroupBox_Format.Location = New System.Drawing.Point(13, 83)
        Me.GroupBox_Format.Name = "GroupBox_Format"
        Me.GroupBox_Format.Size = New System.Drawing.Size(344, 64)
        Me.GroupBox_Format.TabIndex = 3
        Me.GroupBox_Format.TabStop = False
        Me.GroupBox_Format.Text = "Format"
        '
        'RB_AmPm
        '
        Me.RB_AmPm.AutoSize = True
        Me.RB_AmPm.Location = New System.Drawing.Point(79, 19)
        Me.RB_AmPm.Name = "RB_AmPm"
        Me.RB_AmPm.Size = New System.Drawing.Size(70, 16)
        Me.RB_AmPm.TabIndex = 2
        Me.RB_AmPm.Text = "AM / PM"
        Me.RB_AmPm.UseVisualStyleBackColor = True
        '
        'RB_24Hour
        '
        Me.RB_24Hour.AutoSize = True
        Me.RB_24Hour.Checked = True
        Me.RB_24Hour.Location = New System.Drawing.Point(9, 19)
        Me.RB_24Hour.Name = "RB_24Hour"
        Me.RB_24Hour.Size = New System.Drawing.Size(63, 16)
        Me.RB_24Hour.TabIndex = 1
        Me.RB_24Hour.TabStop = True
        Me.RB_24Hour.Text = "24 Hour"
        Me.RB_24Hour.UseVisualStyleBackColor = True
        '
        'ChkBox_Week
        '
        Me.ChkBox_Week.AutoSize = True
        Me.ChkBox_Week.Location = New System.Drawing.Point(9, 41)
        Me.ChkBox_Week.Name = "ChkBox_Week"
        Me.ChkBox_Week.Size = New System.Drawing.Size(259, 16)
        Me.ChkBox_Week.TabIndex = 0
        Me.ChkBox_Week.Text = "The abbreviated name of the day of the week."
        Me.ChkBox_Week.UseVisualStyleBackColor = True
        '
        'Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 186)
        Me.Controls.Add(Me.GroupBox_Format)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Setting"
        Me.Text = "Option"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox_Format.ResumeLayout(False)
        Me.GroupBox_Format.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelSavePath As System.Windows.Forms.Label
    Friend WithEvents Button_SelectFolder As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Format As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBox_Week As System.Windows.Forms.CheckBox
    Friend WithEvents RB_AmPm As System.Windows.Forms.RadioButton
    Friend WithEvents RB_24Hour As System.Windows.Forms.RadioButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.landscapeRadioButton = New System.Windows.Forms.RadioButton
        Me.portraitRadioButton = New System.Windows.Forms.RadioButton
        Me.label4 = New System.Windows.Forms.Label
        Me.paperComboBox = New System.Windows.Forms.ComboBox
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.label3 = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.groupBox4 = New System.Windows.Forms.GroupBox
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.scaleTextBox = New System.Windows.Forms.TextBox
        Me.manualScaleRadioButton = New System.Windows.Forms.RadioButton
        Me.autoScaleRadioButton = New System.Windows.Forms.RadioButton
        Me.useDocSettingCheckBox = New System.Windows.Forms.CheckBox
        Me.monoPrintCheckBox = New System.Windows.Forms.CheckBox
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.label2 = New System.Windows.Forms.Label
        Me.printerComboBox = New System.Windows.Forms.ComboBox
        Me.folderColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.label1 = New System.Windows.Forms.Label
        Me.addFileButton = New System.Windows.Forms.Button
        Me.fileListView = New System.Windows.Forms.ListView
        Me.fileNameColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.closeButton = New System.Windows.Forms.Button
        Me.printButton = New System.Windows.Forms.Button
        Me.removeFileButton = New System.Windows.Forms.Button
        Me.groupBox2.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'landscapeRadioButton
        '
        Me.landscapeRadioButton.AutoSize = True
        Me.landscapeRadioButton.Checked = True
        Me.landscapeRadioButton.Location = New System.Drawing.Point(132, 48)
        Me.landscapeRadioButton.Name = "landscapeRadioButton"
        Me.landscapeRadioButton.Size = New System.Drawing.Size(35, 16)
        Me.landscapeRadioButton.TabIndex = 4
        Me.landscapeRadioButton.TabStop = True
        Me.landscapeRadioButton.Text = "横"
        Me.landscapeRadioButton.UseVisualStyleBackColor = True
        '
        'portraitRadioButton
        '
        Me.portraitRadioButton.AutoSize = True
        Me.portraitRadioButton.Location = New System.Drawing.Point(75, 48)
        Me.portraitRadioButton.Name = "portraitRadioButton"
        Me.portraitRadioButton.Size = New System.Drawing.Size(35, 16)
        Me.portraitRadioButton.TabIndex = 3
        Me.portraitRadioButton.Text = "縦"
        Me.portraitRadioButton.UseVisualStyleBackColor = True
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(16, 48)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(26, 12)
        Me.label4.TabIndex = 2
        Me.label4.Text = "向き"
        '
        'paperComboBox
        '
        Me.paperComboBox.DropDownHeight = 200
        Me.paperComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.paperComboBox.FormattingEnabled = True
        Me.paperComboBox.IntegralHeight = False
        Me.paperComboBox.Location = New System.Drawing.Point(75, 19)
        Me.paperComboBox.Name = "paperComboBox"
        Me.paperComboBox.Size = New System.Drawing.Size(186, 20)
        Me.paperComboBox.TabIndex = 1
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.landscapeRadioButton)
        Me.groupBox2.Controls.Add(Me.portraitRadioButton)
        Me.groupBox2.Controls.Add(Me.label4)
        Me.groupBox2.Controls.Add(Me.paperComboBox)
        Me.groupBox2.Controls.Add(Me.label3)
        Me.groupBox2.Location = New System.Drawing.Point(13, 65)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(277, 71)
        Me.groupBox2.TabIndex = 2
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "用紙"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(16, 22)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(34, 12)
        Me.label3.TabIndex = 0
        Me.label3.Text = "サイズ"
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(185, 47)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(11, 12)
        Me.label5.TabIndex = 3
        Me.label5.Text = "%"
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.groupBox2)
        Me.groupBox4.Controls.Add(Me.groupBox3)
        Me.groupBox4.Controls.Add(Me.useDocSettingCheckBox)
        Me.groupBox4.Controls.Add(Me.monoPrintCheckBox)
        Me.groupBox4.Location = New System.Drawing.Point(14, 305)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(541, 151)
        Me.groupBox4.TabIndex = 11
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "印刷設定"
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.label5)
        Me.groupBox3.Controls.Add(Me.scaleTextBox)
        Me.groupBox3.Controls.Add(Me.manualScaleRadioButton)
        Me.groupBox3.Controls.Add(Me.autoScaleRadioButton)
        Me.groupBox3.Location = New System.Drawing.Point(309, 65)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(214, 71)
        Me.groupBox3.TabIndex = 3
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "拡大縮小"
        '
        'scaleTextBox
        '
        Me.scaleTextBox.Location = New System.Drawing.Point(115, 42)
        Me.scaleTextBox.Name = "scaleTextBox"
        Me.scaleTextBox.Size = New System.Drawing.Size(63, 19)
        Me.scaleTextBox.TabIndex = 2
        Me.scaleTextBox.Text = "100"
        '
        'manualScaleRadioButton
        '
        Me.manualScaleRadioButton.AutoSize = True
        Me.manualScaleRadioButton.Location = New System.Drawing.Point(18, 43)
        Me.manualScaleRadioButton.Name = "manualScaleRadioButton"
        Me.manualScaleRadioButton.Size = New System.Drawing.Size(80, 16)
        Me.manualScaleRadioButton.TabIndex = 1
        Me.manualScaleRadioButton.Text = "倍率を指定"
        Me.manualScaleRadioButton.UseVisualStyleBackColor = True
        '
        'autoScaleRadioButton
        '
        Me.autoScaleRadioButton.AutoSize = True
        Me.autoScaleRadioButton.Checked = True
        Me.autoScaleRadioButton.Location = New System.Drawing.Point(18, 19)
        Me.autoScaleRadioButton.Name = "autoScaleRadioButton"
        Me.autoScaleRadioButton.Size = New System.Drawing.Size(126, 16)
        Me.autoScaleRadioButton.TabIndex = 0
        Me.autoScaleRadioButton.TabStop = True
        Me.autoScaleRadioButton.Text = "用紙サイズに合わせる"
        Me.autoScaleRadioButton.UseVisualStyleBackColor = True
        '
        'useDocSettingCheckBox
        '
        Me.useDocSettingCheckBox.AutoSize = True
        Me.useDocSettingCheckBox.Location = New System.Drawing.Point(13, 18)
        Me.useDocSettingCheckBox.Name = "useDocSettingCheckBox"
        Me.useDocSettingCheckBox.Size = New System.Drawing.Size(158, 16)
        Me.useDocSettingCheckBox.TabIndex = 0
        Me.useDocSettingCheckBox.Text = "図面の印刷設定を使用する"
        Me.useDocSettingCheckBox.UseVisualStyleBackColor = True
        '
        'monoPrintCheckBox
        '
        Me.monoPrintCheckBox.AutoSize = True
        Me.monoPrintCheckBox.Location = New System.Drawing.Point(13, 40)
        Me.monoPrintCheckBox.Name = "monoPrintCheckBox"
        Me.monoPrintCheckBox.Size = New System.Drawing.Size(82, 16)
        Me.monoPrintCheckBox.TabIndex = 1
        Me.monoPrintCheckBox.Text = "モノクロ印刷"
        Me.monoPrintCheckBox.UseVisualStyleBackColor = True
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.label2)
        Me.groupBox1.Controls.Add(Me.printerComboBox)
        Me.groupBox1.Location = New System.Drawing.Point(14, 240)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(332, 55)
        Me.groupBox1.TabIndex = 10
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "プリンタ"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(11, 25)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(52, 12)
        Me.label2.TabIndex = 0
        Me.label2.Text = "プリンタ名:"
        '
        'printerComboBox
        '
        Me.printerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.printerComboBox.FormattingEnabled = True
        Me.printerComboBox.Location = New System.Drawing.Point(69, 22)
        Me.printerComboBox.Name = "printerComboBox"
        Me.printerComboBox.Size = New System.Drawing.Size(243, 20)
        Me.printerComboBox.TabIndex = 1
        '
        'folderColumnHeader
        '
        Me.folderColumnHeader.Text = "場所"
        Me.folderColumnHeader.Width = 300
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(12, 9)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(87, 12)
        Me.label1.TabIndex = 8
        Me.label1.Text = "図面ファイル一覧"
        '
        'addFileButton
        '
        Me.addFileButton.Location = New System.Drawing.Point(568, 28)
        Me.addFileButton.Name = "addFileButton"
        Me.addFileButton.Size = New System.Drawing.Size(110, 23)
        Me.addFileButton.TabIndex = 12
        Me.addFileButton.Text = "ファイルの追加..."
        Me.addFileButton.UseVisualStyleBackColor = True
        '
        'fileListView
        '
        Me.fileListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.fileNameColumnHeader, Me.folderColumnHeader})
        Me.fileListView.FullRowSelect = True
        Me.fileListView.HideSelection = False
        Me.fileListView.Location = New System.Drawing.Point(14, 28)
        Me.fileListView.Name = "fileListView"
        Me.fileListView.Size = New System.Drawing.Size(541, 191)
        Me.fileListView.TabIndex = 9
        Me.fileListView.UseCompatibleStateImageBehavior = False
        Me.fileListView.View = System.Windows.Forms.View.Details
        '
        'fileNameColumnHeader
        '
        Me.fileNameColumnHeader.Text = "ファイル名"
        Me.fileNameColumnHeader.Width = 200
        '
        'closeButton
        '
        Me.closeButton.Location = New System.Drawing.Point(568, 196)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(110, 23)
        Me.closeButton.TabIndex = 15
        Me.closeButton.Text = "閉じる"
        Me.closeButton.UseVisualStyleBackColor = True
        '
        'printButton
        '
        Me.printButton.Location = New System.Drawing.Point(568, 112)
        Me.printButton.Name = "printButton"
        Me.printButton.Size = New System.Drawing.Size(110, 23)
        Me.printButton.TabIndex = 14
        Me.printButton.Text = "印刷実行"
        Me.printButton.UseVisualStyleBackColor = True
        '
        'removeFileButton
        '
        Me.removeFileButton.Location = New System.Drawing.Point(568, 57)
        Me.removeFileButton.Name = "removeFileButton"
        Me.removeFileButton.Size = New System.Drawing.Size(110, 23)
        Me.removeFileButton.TabIndex = 13
        Me.removeFileButton.Text = "ファイルの削除"
        Me.removeFileButton.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 468)
        Me.Controls.Add(Me.groupBox4)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.addFileButton)
        Me.Controls.Add(Me.fileListView)
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.printButton)
        Me.Controls.Add(Me.removeFileButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form1"
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox4.PerformLayout()
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox3.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents landscapeRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents portraitRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents paperComboBox As System.Windows.Forms.ComboBox
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents scaleTextBox As System.Windows.Forms.TextBox
    Private WithEvents manualScaleRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents autoScaleRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents useDocSettingCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents monoPrintCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents printerComboBox As System.Windows.Forms.ComboBox
    Private WithEvents folderColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents addFileButton As System.Windows.Forms.Button
    Private WithEvents fileListView As System.Windows.Forms.ListView
    Private WithEvents fileNameColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents closeButton As System.Windows.Forms.Button
    Private WithEvents printButton As System.Windows.Forms.Button
    Private WithEvents removeFileButton As System.Windows.Forms.Button
End Class

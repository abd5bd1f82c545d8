Namespace Wizard
    Partial Public Class WizardDialog
        Inherits Lanmerel.Dialog.Dialog

        'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Windows フォーム デザイナで必要です。
        Private components As System.ComponentModel.IContainer

        Private WithEvents buttonBar As System.Windows.Forms.Panel
        Private WithEvents dialogArea As System.Windows.Forms.Panel
        Private WithEvents titleArea As System.Windows.Forms.Panel
        Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
        Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
        Protected WithEvents titleLabel As System.Windows.Forms.Label
        Friend WithEvents titleImageLabel As System.Windows.Forms.Label
        Protected WithEvents messageLabel As System.Windows.Forms.Label
        Protected WithEvents messageImageLabel As System.Windows.Forms.Label
        Protected WithEvents messageToolTip As System.Windows.Forms.ToolTip
        Protected WithEvents backButton As System.Windows.Forms.Button
        Protected WithEvents nextButton As System.Windows.Forms.Button
        Protected WithEvents finishButton As System.Windows.Forms.Button
        Protected WithEvents cancelButton2 As System.Windows.Forms.Button
        Protected WithEvents titledDialogArea As System.Windows.Forms.Panel

        'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
        'Windows フォーム デザイナを使用して変更できます。コード エディタは使用しないでください。
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WizardDialog))
            Me.backButton = New System.Windows.Forms.Button
            Me.nextButton = New System.Windows.Forms.Button
            Me.finishButton = New System.Windows.Forms.Button
            Me.cancelButton2 = New System.Windows.Forms.Button
            Me.buttonBar = New System.Windows.Forms.Panel
            Me.GroupBox2 = New System.Windows.Forms.GroupBox
            Me.dialogArea = New System.Windows.Forms.Panel
            Me.titledDialogArea = New System.Windows.Forms.Panel
            Me.titleArea = New System.Windows.Forms.Panel
            Me.messageLabel = New System.Windows.Forms.Label
            Me.titleImageLabel = New System.Windows.Forms.Label
            Me.titleLabel = New System.Windows.Forms.Label
            Me.GroupBox1 = New System.Windows.Forms.GroupBox
            Me.messageImageLabel = New System.Windows.Forms.Label
            Me.messageToolTip = New System.Windows.Forms.ToolTip(Me.components)
            Me.buttonBar.SuspendLayout()
            Me.dialogArea.SuspendLayout()
            Me.titleArea.SuspendLayout()
            Me.SuspendLayout()
            '
            'backButton
            '
            Me.backButton.Anchor = System.Windows.Forms.AnchorStyles.Right
            Me.backButton.Location = New System.Drawing.Point(152, 16)
            Me.backButton.Name = "backButton"
            Me.backButton.TabIndex = 0
            Me.backButton.Text = "戻る"
            '
            'nextButton
            '
            Me.nextButton.Anchor = System.Windows.Forms.AnchorStyles.Right
            Me.nextButton.Location = New System.Drawing.Point(224, 16)
            Me.nextButton.Name = "nextButton"
            Me.nextButton.TabIndex = 1
            Me.nextButton.Text = "次へ"
            '
            'finishButton
            '
            Me.finishButton.Anchor = System.Windows.Forms.AnchorStyles.Right
            Me.finishButton.Location = New System.Drawing.Point(308, 16)
            Me.finishButton.Name = "finishButton"
            Me.finishButton.TabIndex = 2
            Me.finishButton.Text = "終了"
            '
            'cancelButton2
            '
            Me.cancelButton2.Anchor = System.Windows.Forms.AnchorStyles.Right
            Me.cancelButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.cancelButton2.Location = New System.Drawing.Point(388, 16)
            Me.cancelButton2.Name = "cancelButton2"
            Me.cancelButton2.TabIndex = 3
            Me.cancelButton2.Text = "キャンセル"
            '
            'buttonBar
            '
            Me.buttonBar.Controls.Add(Me.backButton)
            Me.buttonBar.Controls.Add(Me.nextButton)
            Me.buttonBar.Controls.Add(Me.finishButton)
            Me.buttonBar.Controls.Add(Me.cancelButton2)
            Me.buttonBar.Controls.Add(Me.GroupBox2)
            Me.buttonBar.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.buttonBar.Location = New System.Drawing.Point(0, 310)
            Me.buttonBar.Name = "buttonBar"
            Me.buttonBar.Size = New System.Drawing.Size(472, 48)
            Me.buttonBar.TabIndex = 0
            '
            'GroupBox2
            '
            Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
            Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
            Me.GroupBox2.Name = "GroupBox2"
            Me.GroupBox2.Size = New System.Drawing.Size(472, 4)
            Me.GroupBox2.TabIndex = 0
            Me.GroupBox2.TabStop = False
            '
            'dialogArea
            '
            Me.dialogArea.Controls.Add(Me.titledDialogArea)
            Me.dialogArea.Dock = System.Windows.Forms.DockStyle.Fill
            Me.dialogArea.Location = New System.Drawing.Point(0, 0)
            Me.dialogArea.Name = "dialogArea"
            Me.dialogArea.Size = New System.Drawing.Size(472, 310)
            Me.dialogArea.TabIndex = 1
            '
            'titledDialogArea
            '
            Me.titledDialogArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.titledDialogArea.Location = New System.Drawing.Point(0, 72)
            Me.titledDialogArea.Name = "titledDialogArea"
            Me.titledDialogArea.Size = New System.Drawing.Size(472, 240)
            Me.titledDialogArea.TabIndex = 0
            '
            'titleArea
            '
            Me.titleArea.BackColor = System.Drawing.Color.White
            Me.titleArea.Controls.Add(Me.messageLabel)
            Me.titleArea.Controls.Add(Me.titleImageLabel)
            Me.titleArea.Controls.Add(Me.titleLabel)
            Me.titleArea.Controls.Add(Me.GroupBox1)
            Me.titleArea.Controls.Add(Me.messageImageLabel)
            Me.titleArea.Dock = System.Windows.Forms.DockStyle.Top
            Me.titleArea.Location = New System.Drawing.Point(0, 0)
            Me.titleArea.Name = "titleArea"
            Me.titleArea.Size = New System.Drawing.Size(472, 74)
            Me.titleArea.TabIndex = 2
            '
            'messageLabel
            '
            Me.messageLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.messageLabel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
            Me.messageLabel.Location = New System.Drawing.Point(24, 24)
            Me.messageLabel.Name = "messageLabel"
            Me.messageLabel.Size = New System.Drawing.Size(376, 48)
            Me.messageLabel.TabIndex = 3
            '
            'titleImageLabel
            '
            Me.titleImageLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.titleImageLabel.Image = CType(resources.GetObject("titleImageLabel.Image"), System.Drawing.Image)
            Me.titleImageLabel.Location = New System.Drawing.Point(400, 0)
            Me.titleImageLabel.Name = "titleImageLabel"
            Me.titleImageLabel.Size = New System.Drawing.Size(72, 70)
            Me.titleImageLabel.TabIndex = 2
            '
            'titleLabel
            '
            Me.titleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.titleLabel.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.titleLabel.Location = New System.Drawing.Point(4, 4)
            Me.titleLabel.Name = "titleLabel"
            Me.titleLabel.Size = New System.Drawing.Size(396, 20)
            Me.titleLabel.TabIndex = 1
            '
            'GroupBox1
            '
            Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.GroupBox1.Location = New System.Drawing.Point(0, 70)
            Me.GroupBox1.Name = "GroupBox1"
            Me.GroupBox1.Size = New System.Drawing.Size(472, 4)
            Me.GroupBox1.TabIndex = 0
            Me.GroupBox1.TabStop = False
            '
            'messageImageLabel
            '
            Me.messageImageLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
            Me.messageImageLabel.Location = New System.Drawing.Point(0, 24)
            Me.messageImageLabel.Name = "messageImageLabel"
            Me.messageImageLabel.Size = New System.Drawing.Size(24, 24)
            Me.messageImageLabel.TabIndex = 4
            '
            'WizardDialog
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
            Me.CancelButton = Me.cancelButton2
            Me.ClientSize = New System.Drawing.Size(472, 358)
            Me.Controls.Add(Me.titleArea)
            Me.Controls.Add(Me.dialogArea)
            Me.Controls.Add(Me.buttonBar)
            Me.Name = "WizardDialog"
            Me.Text = ""
            Me.buttonBar.ResumeLayout(False)
            Me.dialogArea.ResumeLayout(False)
            Me.titleArea.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub
    End Class
End Namespace

Namespace EODWizard
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpenBixppPage
    Inherits Lanmerel.Wizard.WizardPage

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Private WithEvents fileNameLabel As System.Windows.Forms.Label
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents referenceButton As System.Windows.Forms.Button
    Private WithEvents fileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents bixppErrorProvider As System.Windows.Forms.ErrorProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.fileNameLabel = New System.Windows.Forms.Label
        Me.fileNameTextBox = New System.Windows.Forms.TextBox
        Me.referenceButton = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Button1 = New System.Windows.Forms.Button
        Me.bixppErrorProvider = New System.Windows.Forms.ErrorProvider
        Me.SuspendLayout()
        '
        'fileNameLabel
        '
        Me.fileNameLabel.Location = New System.Drawing.Point(24, 16)
        Me.fileNameLabel.Name = "fileNameLabel"
        Me.fileNameLabel.TabIndex = 0
        Me.fileNameLabel.Text = "BIX-ppファイル :"
        Me.fileNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fileNameTextBox
        '
        Me.fileNameTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fileNameTextBox.Location = New System.Drawing.Point(112, 16)
        Me.fileNameTextBox.Name = "fileNameTextBox"
        Me.fileNameTextBox.ReadOnly = True
        Me.fileNameTextBox.Size = New System.Drawing.Size(192, 19)
        Me.fileNameTextBox.TabIndex = 1
        Me.fileNameTextBox.Text = ""
        '
        'referenceButton
        '
        Me.referenceButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.referenceButton.Location = New System.Drawing.Point(320, 16)
        Me.referenceButton.Name = "referenceButton"
        Me.referenceButton.TabIndex = 2
        Me.referenceButton.Text = "参照..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "BIX-ppファイル(*.xml)|*.xml"
        Me.OpenFileDialog1.Title = "BIX-ppファイルの選択"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(184, 168)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Button1"
        '
        'bixppErrorProvider
        '
        Me.bixppErrorProvider.ContainerControl = Me
        '
        'OpenBixppPage
        '
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.referenceButton)
        Me.Controls.Add(Me.fileNameTextBox)
        Me.Controls.Add(Me.fileNameLabel)
        Me.Description = "読み込むBix-ppファイルを選択します。"
        Me.Name = "OpenBixppPage"
        Me.Size = New System.Drawing.Size(424, 336)
        Me.Title = "読み込むファイルの選択"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

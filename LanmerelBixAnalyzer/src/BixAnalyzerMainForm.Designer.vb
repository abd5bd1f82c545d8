Partial Class BixAnalyzerMainForm
#Region " Windows フォーム デザイナで生成されたコード "

    Private WithEvents ToolBar1 As ToolBar
    Private WithEvents OpenBixppButton As ToolBarButton
    Private WithEvents OpenAnalyzedDataButton As ToolBarButton
    Private WithEvents OpenBixppDialog As OpenFileDialog
    Private WithEvents OpenAnalyzedDataDialog As OpenFileDialog
    Private WithEvents SaveAnalyzedDataDialog As SaveFileDialog
    Private WithEvents SaveAnalyzedDataButton As ToolBarButton
    Private WithEvents ToolBarImageList As System.Windows.Forms.ImageList
    Private WithEvents R2ChartPanel1 As R2ChartPanel
    Private WithEvents _tabControl As System.Windows.Forms.TabControl
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents TabPage2 As System.Windows.Forms.TabPage
    Private WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Private WithEvents TabPage3 As System.Windows.Forms.TabPage
    Private WithEvents EODButton As System.Windows.Forms.ToolBarButton
    Private WithEvents SelectedFactorsButton As System.Windows.Forms.ToolBarButton
    Private WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Private WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Private WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Private WithEvents InformationPanel1 As Lanmerel.BixAnalyzer.InformationPanel
    Private WithEvents TabPage4 As System.Windows.Forms.TabPage
    Private WithEvents EodResultGridPanel1 As Lanmerel.BixAnalyzer.EODResultGridPanel
    Private WithEvents SelectedFactorsPanel1 As Lanmerel.BixAnalyzer.SelectedFactorsPanel
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem

    'この部分は、フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    'フォームは dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BixAnalyzerMainForm))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.OpenBixppButton = New System.Windows.Forms.ToolBarButton
        Me.OpenAnalyzedDataButton = New System.Windows.Forms.ToolBarButton
        Me.SaveAnalyzedDataButton = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.EODButton = New System.Windows.Forms.ToolBarButton
        Me.SelectedFactorsButton = New System.Windows.Forms.ToolBarButton
        Me.ToolBarImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenBixppDialog = New System.Windows.Forms.OpenFileDialog
        Me.OpenAnalyzedDataDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveAnalyzedDataDialog = New System.Windows.Forms.SaveFileDialog
        Me._tabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.InformationPanel1 = New Lanmerel.BixAnalyzer.InformationPanel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.R2ChartPanel1 = New Lanmerel.BixAnalyzer.R2ChartPanel
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.EodResultGridPanel1 = New Lanmerel.BixAnalyzer.EODResultGridPanel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.SelectedFactorsPanel1 = New Lanmerel.BixAnalyzer.SelectedFactorsPanel
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider
        Me._tabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem6, Me.MenuItem4, Me.MenuItem5, Me.MenuItem7, Me.MenuItem8})
        Me.MenuItem1.Text = "ファイル(&F)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftO
        Me.MenuItem2.Text = "BIX-ppファイルを開く"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuItem3.Text = "解析データを開く(&O)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuItem4.Text = "解析データを保存(&S)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftS
        Me.MenuItem5.Text = "解析データを別の名前で保存"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 5
        Me.MenuItem7.Text = "-"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 6
        Me.MenuItem8.Text = "終了(&X)"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.OpenBixppButton, Me.OpenAnalyzedDataButton, Me.SaveAnalyzedDataButton, Me.ToolBarButton1, Me.EODButton, Me.SelectedFactorsButton})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ToolBarImageList
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(652, 44)
        Me.ToolBar1.TabIndex = 3
        '
        'OpenBixppButton
        '
        Me.OpenBixppButton.ImageIndex = 0
        Me.OpenBixppButton.Tag = "OpenBixpp"
        Me.OpenBixppButton.ToolTipText = "BIX-ppファイルを読み込む"
        '
        'OpenAnalyzedDataButton
        '
        Me.OpenAnalyzedDataButton.ImageIndex = 1
        Me.OpenAnalyzedDataButton.Tag = "OpenAnalyzedData"
        Me.OpenAnalyzedDataButton.ToolTipText = "解析データを読み込む"
        '
        'SaveAnalyzedDataButton
        '
        Me.SaveAnalyzedDataButton.Enabled = False
        Me.SaveAnalyzedDataButton.ImageIndex = 2
        Me.SaveAnalyzedDataButton.Tag = "SaveAnalyzedData"
        Me.SaveAnalyzedDataButton.ToolTipText = "解析データを保存する"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'EODButton
        '
        Me.EODButton.Enabled = False
        Me.EODButton.ImageIndex = 3
        Me.EODButton.Tag = "EOD"
        Me.EODButton.ToolTipText = "影響期間を探索する"
        '
        'SelectedFactorsButton
        '
        Me.SelectedFactorsButton.Enabled = False
        Me.SelectedFactorsButton.ImageIndex = 4
        Me.SelectedFactorsButton.Tag = "SelectedFactor"
        Me.SelectedFactorsButton.ToolTipText = "関係の高い要素を選択する"
        '
        'ToolBarImageList
        '
        Me.ToolBarImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ToolBarImageList.ImageSize = New System.Drawing.Size(32, 32)
        Me.ToolBarImageList.ImageStream = CType(resources.GetObject("ToolBarImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ToolBarImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'OpenBixppDialog
        '
        Me.OpenBixppDialog.Filter = "BIX-ppファイル(*.xml)|*.xml|全てのファイル(*.*)|*.*"
        Me.OpenBixppDialog.Title = "BIX-ppファイルを開く"
        '
        'SaveAnalyzedDataDialog
        '
        Me.SaveAnalyzedDataDialog.DefaultExt = "xml"
        '
        '_tabControl
        '
        Me._tabControl.Controls.Add(Me.TabPage1)
        Me._tabControl.Controls.Add(Me.TabPage2)
        Me._tabControl.Controls.Add(Me.TabPage4)
        Me._tabControl.Controls.Add(Me.TabPage3)
        Me._tabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me._tabControl.Location = New System.Drawing.Point(0, 0)
        Me._tabControl.Name = "_tabControl"
        Me._tabControl.SelectedIndex = 0
        Me._tabControl.Size = New System.Drawing.Size(648, 497)
        Me._tabControl.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.InformationPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(640, 472)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "情報"
        '
        'InformationPanel1
        '
        Me.InformationPanel1.AnalyzedData = Nothing
        Me.InformationPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InformationPanel1.Enabled = False
        Me.InformationPanel1.Location = New System.Drawing.Point(0, 0)
        Me.InformationPanel1.Name = "InformationPanel1"
        Me.InformationPanel1.Size = New System.Drawing.Size(640, 472)
        Me.InformationPanel1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.R2ChartPanel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(640, 472)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "3Dグラフ"
        '
        'R2ChartPanel1
        '
        Me.R2ChartPanel1.AnalyzedData = Nothing
        Me.R2ChartPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.R2ChartPanel1.Enabled = False
        Me.R2ChartPanel1.Location = New System.Drawing.Point(0, 0)
        Me.R2ChartPanel1.Name = "R2ChartPanel1"
        Me.R2ChartPanel1.Size = New System.Drawing.Size(640, 472)
        Me.R2ChartPanel1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.EodResultGridPanel1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(640, 472)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "探索結果"
        '
        'EodResultGridPanel1
        '
        Me.EodResultGridPanel1.AnalyzedData = Nothing
        Me.EodResultGridPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EodResultGridPanel1.DockPadding.All = 4
        Me.EodResultGridPanel1.Location = New System.Drawing.Point(0, 0)
        Me.EodResultGridPanel1.Name = "EodResultGridPanel1"
        Me.EodResultGridPanel1.Size = New System.Drawing.Size(640, 472)
        Me.EodResultGridPanel1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SelectedFactorsPanel1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(640, 472)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "選択された変数"
        '
        'SelectedFactorsPanel1
        '
        Me.SelectedFactorsPanel1.AnalyzedData = Nothing
        Me.SelectedFactorsPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectedFactorsPanel1.DockPadding.All = 4
        Me.SelectedFactorsPanel1.Enabled = False
        Me.SelectedFactorsPanel1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.SelectedFactorsPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SelectedFactorsPanel1.Name = "SelectedFactorsPanel1"
        Me.SelectedFactorsPanel1.Size = New System.Drawing.Size(640, 472)
        Me.SelectedFactorsPanel1.TabIndex = 0
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10})
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "ううう"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11})
        Me.MenuItem10.Text = "あああ"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 0
        Me.MenuItem11.Text = "えええ"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me._tabControl)
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(652, 501)
        Me.Panel1.TabIndex = 5
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'BixAnalyzerMainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(652, 550)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(300, 300)
        Me.Name = "BixAnalyzerMainForm"
        Me.Text = "BixAnalyzerMainForm"
        Me._tabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class

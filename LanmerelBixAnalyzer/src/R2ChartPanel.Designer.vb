Partial Class R2ChartPanel
    Inherits Lanmerel.BixAnalyzer.ResultPanel

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows フォーム デザイナーで生成されたコード "

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタは使用しないでください。
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents dataItemListBox As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Private WithEvents changeableMaxValueRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents unchangeableMaxValueRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents positiveAndNegativeRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents rRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents r2RadioButton As System.Windows.Forms.RadioButton
    Private WithEvents Chart3D As AxCybeTix.AxChart3D
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents toolbarImageList As System.Windows.Forms.ImageList
    Private WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Private WithEvents ChartTypeComboBox As System.Windows.Forms.ComboBox
    Private WithEvents ChartSaveButton As System.Windows.Forms.ToolBarButton
    Private WithEvents ChartCopyButton As System.Windows.Forms.ToolBarButton
    Private WithEvents ChartRotateButton As System.Windows.Forms.ToolBarButton
    Private WithEvents ChartMoveButton As System.Windows.Forms.ToolBarButton
    Private WithEvents ChartZoomButton As System.Windows.Forms.ToolBarButton
    Private WithEvents ChartSaveMenu As System.Windows.Forms.ContextMenu
    Private WithEvents ChartCopyMenu As System.Windows.Forms.ContextMenu
    Private WithEvents ChartSaveItem1 As System.Windows.Forms.MenuItem
    Private WithEvents ChartSaveItem2 As System.Windows.Forms.MenuItem
    Private WithEvents ChartCopyItem1 As System.Windows.Forms.MenuItem
    Private WithEvents ChartCopyItem2 As System.Windows.Forms.MenuItem
    Private WithEvents ChartSaveBmpDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents ChartSaveEmfDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents ChartControlToolBar As System.Windows.Forms.ToolBar
    Private WithEvents DividerPanel1 As DividerPanel.DividerPanel
    Private WithEvents DividerPanel2 As DividerPanel.DividerPanel
    Private WithEvents Grid As SourceGrid2.Grid
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents DividerPanel3 As DividerPanel.DividerPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ChartInformationButton As System.Windows.Forms.ToolBarButton
    Private WithEvents _commandBarManager As System.Windows.Forms.CommandBarManager
    Friend WithEvents Label3 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(R2ChartPanel))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Chart3D = New AxCybeTix.AxChart3D
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.unchangeableMaxValueRadioButton = New System.Windows.Forms.RadioButton
        Me.changeableMaxValueRadioButton = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.positiveAndNegativeRadioButton = New System.Windows.Forms.RadioButton
        Me.rRadioButton = New System.Windows.Forms.RadioButton
        Me.r2RadioButton = New System.Windows.Forms.RadioButton
        Me.dataItemListBox = New System.Windows.Forms.ListBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.DividerPanel2 = New DividerPanel.DividerPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Grid = New SourceGrid2.Grid
        Me.DividerPanel3 = New DividerPanel.DividerPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel3 = New System.Windows.Forms.Panel
        Me._commandBarManager = New System.Windows.Forms.CommandBarManager
        Me.DividerPanel1 = New DividerPanel.DividerPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.ChartTypeComboBox = New System.Windows.Forms.ComboBox
        Me.ChartControlToolBar = New System.Windows.Forms.ToolBar
        Me.ChartSaveButton = New System.Windows.Forms.ToolBarButton
        Me.ChartSaveMenu = New System.Windows.Forms.ContextMenu
        Me.ChartSaveItem1 = New System.Windows.Forms.MenuItem
        Me.ChartSaveItem2 = New System.Windows.Forms.MenuItem
        Me.ChartCopyButton = New System.Windows.Forms.ToolBarButton
        Me.ChartCopyMenu = New System.Windows.Forms.ContextMenu
        Me.ChartCopyItem1 = New System.Windows.Forms.MenuItem
        Me.ChartCopyItem2 = New System.Windows.Forms.MenuItem
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ChartRotateButton = New System.Windows.Forms.ToolBarButton
        Me.ChartMoveButton = New System.Windows.Forms.ToolBarButton
        Me.ChartZoomButton = New System.Windows.Forms.ToolBarButton
        Me.ChartInformationButton = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.toolbarImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ChartSaveBmpDialog = New System.Windows.Forms.SaveFileDialog
        Me.ChartSaveEmfDialog = New System.Windows.Forms.SaveFileDialog
        Me.Panel1.SuspendLayout()
        CType(Me.Chart3D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.DividerPanel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.DividerPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.DividerPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Chart3D)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 452)
        Me.Panel1.TabIndex = 100
        '
        'Chart3D
        '
        Me.Chart3D.ContainingControl = Me
        Me.Chart3D.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart3D.Enabled = True
        Me.Chart3D.Location = New System.Drawing.Point(0, 0)
        Me.Chart3D.Name = "Chart3D"
        Me.Chart3D.OcxState = CType(resources.GetObject("Chart3D.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart3D.Size = New System.Drawing.Size(470, 452)
        Me.Chart3D.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.unchangeableMaxValueRadioButton)
        Me.GroupBox2.Controls.Add(Me.changeableMaxValueRadioButton)
        Me.GroupBox2.Location = New System.Drawing.Point(256, 364)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 72)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "相関係数の最大値"
        '
        'unchangeableMaxValueRadioButton
        '
        Me.unchangeableMaxValueRadioButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.unchangeableMaxValueRadioButton.Location = New System.Drawing.Point(8, 40)
        Me.unchangeableMaxValueRadioButton.Name = "unchangeableMaxValueRadioButton"
        Me.unchangeableMaxValueRadioButton.Size = New System.Drawing.Size(48, 24)
        Me.unchangeableMaxValueRadioButton.TabIndex = 1
        Me.unchangeableMaxValueRadioButton.Text = "固定"
        '
        'changeableMaxValueRadioButton
        '
        Me.changeableMaxValueRadioButton.Checked = True
        Me.changeableMaxValueRadioButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.changeableMaxValueRadioButton.Location = New System.Drawing.Point(8, 16)
        Me.changeableMaxValueRadioButton.Name = "changeableMaxValueRadioButton"
        Me.changeableMaxValueRadioButton.Size = New System.Drawing.Size(48, 24)
        Me.changeableMaxValueRadioButton.TabIndex = 0
        Me.changeableMaxValueRadioButton.TabStop = True
        Me.changeableMaxValueRadioButton.Text = "可変"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.positiveAndNegativeRadioButton)
        Me.GroupBox3.Controls.Add(Me.rRadioButton)
        Me.GroupBox3.Controls.Add(Me.r2RadioButton)
        Me.GroupBox3.Location = New System.Drawing.Point(248, 320)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 96)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "グラフタイプ"
        '
        'positiveAndNegativeRadioButton
        '
        Me.positiveAndNegativeRadioButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.positiveAndNegativeRadioButton.Location = New System.Drawing.Point(8, 64)
        Me.positiveAndNegativeRadioButton.Name = "positiveAndNegativeRadioButton"
        Me.positiveAndNegativeRadioButton.Size = New System.Drawing.Size(144, 24)
        Me.positiveAndNegativeRadioButton.TabIndex = 2
        Me.positiveAndNegativeRadioButton.Text = "正負"
        '
        'rRadioButton
        '
        Me.rRadioButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rRadioButton.Location = New System.Drawing.Point(8, 40)
        Me.rRadioButton.Name = "rRadioButton"
        Me.rRadioButton.Size = New System.Drawing.Size(144, 24)
        Me.rRadioButton.TabIndex = 1
        Me.rRadioButton.Text = "相関係数"
        '
        'r2RadioButton
        '
        Me.r2RadioButton.Checked = True
        Me.r2RadioButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.r2RadioButton.Location = New System.Drawing.Point(8, 16)
        Me.r2RadioButton.Name = "r2RadioButton"
        Me.r2RadioButton.Size = New System.Drawing.Size(144, 24)
        Me.r2RadioButton.TabIndex = 0
        Me.r2RadioButton.TabStop = True
        Me.r2RadioButton.Text = "相関係数二乗値"
        '
        'dataItemListBox
        '
        Me.dataItemListBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dataItemListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dataItemListBox.HorizontalScrollbar = True
        Me.dataItemListBox.IntegralHeight = False
        Me.dataItemListBox.ItemHeight = 12
        Me.dataItemListBox.Location = New System.Drawing.Point(0, 48)
        Me.dataItemListBox.Name = "dataItemListBox"
        Me.dataItemListBox.Size = New System.Drawing.Size(164, 260)
        Me.dataItemListBox.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Splitter2)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(168, 504)
        Me.Panel2.TabIndex = 102
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.dataItemListBox)
        Me.Panel4.Controls.Add(Me.DividerPanel2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(168, 312)
        Me.Panel4.TabIndex = 4
        '
        'DividerPanel2
        '
        Me.DividerPanel2.AllowDrop = True
        Me.DividerPanel2.BorderSide = System.Windows.Forms.Border3DSide.Bottom
        Me.DividerPanel2.Controls.Add(Me.Label1)
        Me.DividerPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.DividerPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DividerPanel2.Name = "DividerPanel2"
        Me.DividerPanel2.Size = New System.Drawing.Size(164, 48)
        Me.DividerPanel2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "説明変数"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 312)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(168, 8)
        Me.Splitter2.TabIndex = 6
        Me.Splitter2.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Grid)
        Me.Panel5.Controls.Add(Me.DividerPanel3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 320)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(168, 184)
        Me.Panel5.TabIndex = 5
        '
        'Grid
        '
        Me.Grid.AutoSizeMinHeight = 10
        Me.Grid.AutoSizeMinWidth = 10
        Me.Grid.AutoStretchColumnsToFitWidth = True
        Me.Grid.AutoStretchRowsToFitHeight = False
        Me.Grid.ContextMenuStyle = SourceGrid2.ContextMenuStyle.None
        Me.Grid.CustomSort = False
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Font = New System.Drawing.Font("MS UI Gothic", 15.0!)
        Me.Grid.GridToolTipActive = True
        Me.Grid.Location = New System.Drawing.Point(0, 48)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(164, 132)
        Me.Grid.SpecialKeys = CType(2047, SourceGrid2.GridSpecialKeys)
        Me.Grid.TabIndex = 0
        '
        'DividerPanel3
        '
        Me.DividerPanel3.AllowDrop = True
        Me.DividerPanel3.BorderSide = System.Windows.Forms.Border3DSide.Bottom
        Me.DividerPanel3.Controls.Add(Me.Label3)
        Me.DividerPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DividerPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DividerPanel3.Name = "DividerPanel3"
        Me.DividerPanel3.Size = New System.Drawing.Size(164, 48)
        Me.DividerPanel3.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 40)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "相関係数二乗値が最大の時の値"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(168, 0)
        Me.Splitter1.MinExtra = 200
        Me.Splitter1.MinSize = 100
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(6, 504)
        Me.Splitter1.TabIndex = 103
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me._commandBarManager)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.DividerPanel1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(174, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(474, 504)
        Me.Panel3.TabIndex = 104
        '
        '_commandBarManager
        '
        Me._commandBarManager.Dock = System.Windows.Forms.DockStyle.Top
        Me._commandBarManager.Location = New System.Drawing.Point(0, 48)
        Me._commandBarManager.Name = "_commandBarManager"
        Me._commandBarManager.Size = New System.Drawing.Size(470, 0)
        Me._commandBarManager.TabIndex = 105
        Me._commandBarManager.TabStop = False
        Me._commandBarManager.Text = "CommandBarManager1"
        '
        'DividerPanel1
        '
        Me.DividerPanel1.AllowDrop = True
        Me.DividerPanel1.BorderSide = System.Windows.Forms.Border3DSide.Bottom
        Me.DividerPanel1.Controls.Add(Me.Label2)
        Me.DividerPanel1.Controls.Add(Me.ChartTypeComboBox)
        Me.DividerPanel1.Controls.Add(Me.ChartControlToolBar)
        Me.DividerPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DividerPanel1.DockPadding.All = 2
        Me.DividerPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DividerPanel1.Name = "DividerPanel1"
        Me.DividerPanel1.Size = New System.Drawing.Size(470, 48)
        Me.DividerPanel1.TabIndex = 104
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(272, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "グラフの種類 : "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChartTypeComboBox
        '
        Me.ChartTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChartTypeComboBox.Items.AddRange(New Object() {"相関係数二乗値", "相関係数", "相関の正負"})
        Me.ChartTypeComboBox.Location = New System.Drawing.Point(344, 8)
        Me.ChartTypeComboBox.Name = "ChartTypeComboBox"
        Me.ChartTypeComboBox.Size = New System.Drawing.Size(112, 20)
        Me.ChartTypeComboBox.TabIndex = 102
        '
        'ChartControlToolBar
        '
        Me.ChartControlToolBar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ChartControlToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ChartSaveButton, Me.ChartCopyButton, Me.ToolBarButton3, Me.ChartRotateButton, Me.ChartMoveButton, Me.ChartZoomButton, Me.ChartInformationButton, Me.ToolBarButton1})
        Me.ChartControlToolBar.Divider = False
        Me.ChartControlToolBar.DropDownArrows = True
        Me.ChartControlToolBar.ImageList = Me.toolbarImageList
        Me.ChartControlToolBar.Location = New System.Drawing.Point(2, 2)
        Me.ChartControlToolBar.Name = "ChartControlToolBar"
        Me.ChartControlToolBar.ShowToolTips = True
        Me.ChartControlToolBar.Size = New System.Drawing.Size(466, 34)
        Me.ChartControlToolBar.TabIndex = 103
        Me.ChartControlToolBar.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.ChartControlToolBar.Wrappable = False
        '
        'ChartSaveButton
        '
        Me.ChartSaveButton.DropDownMenu = Me.ChartSaveMenu
        Me.ChartSaveButton.ImageIndex = 0
        Me.ChartSaveButton.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.ChartSaveButton.Tag = "ChartSave"
        Me.ChartSaveButton.ToolTipText = "グラフ画像を保存します"
        '
        'ChartSaveMenu
        '
        Me.ChartSaveMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ChartSaveItem1, Me.ChartSaveItem2})
        '
        'ChartSaveItem1
        '
        Me.ChartSaveItem1.Index = 0
        Me.ChartSaveItem1.Text = "ビットマップ形式(.BMP)で保存(&B)"
        '
        'ChartSaveItem2
        '
        Me.ChartSaveItem2.Index = 1
        Me.ChartSaveItem2.Text = "メタファイル形式(.EMF)で保存(&E)"
        '
        'ChartCopyButton
        '
        Me.ChartCopyButton.DropDownMenu = Me.ChartCopyMenu
        Me.ChartCopyButton.ImageIndex = 1
        Me.ChartCopyButton.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.ChartCopyButton.Tag = "ChartCopy"
        Me.ChartCopyButton.ToolTipText = "グラフ画像をクリップボードにコピーします"
        '
        'ChartCopyMenu
        '
        Me.ChartCopyMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ChartCopyItem1, Me.ChartCopyItem2})
        '
        'ChartCopyItem1
        '
        Me.ChartCopyItem1.Index = 0
        Me.ChartCopyItem1.Text = "ビットマップ形式(.BMP)でコピー(&B)"
        '
        'ChartCopyItem2
        '
        Me.ChartCopyItem2.Index = 1
        Me.ChartCopyItem2.Text = "メタファイル形式(.EMF)でコピー(&E)"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ChartRotateButton
        '
        Me.ChartRotateButton.ImageIndex = 2
        Me.ChartRotateButton.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ChartRotateButton.Tag = "ChartRotate"
        Me.ChartRotateButton.ToolTipText = "グラフを回転させます"
        '
        'ChartMoveButton
        '
        Me.ChartMoveButton.ImageIndex = 3
        Me.ChartMoveButton.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ChartMoveButton.Tag = "ChartMove"
        Me.ChartMoveButton.ToolTipText = "グラフを移動させます"
        '
        'ChartZoomButton
        '
        Me.ChartZoomButton.ImageIndex = 4
        Me.ChartZoomButton.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ChartZoomButton.Tag = "ChartZoom"
        Me.ChartZoomButton.ToolTipText = "範囲を指定してグラフを拡大できます"
        '
        'ChartInformationButton
        '
        Me.ChartInformationButton.ImageIndex = 5
        Me.ChartInformationButton.Tag = "ChartInformation"
        Me.ChartInformationButton.Visible = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'toolbarImageList
        '
        Me.toolbarImageList.ImageSize = New System.Drawing.Size(24, 24)
        Me.toolbarImageList.ImageStream = CType(resources.GetObject("toolbarImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.toolbarImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ChartSaveBmpDialog
        '
        Me.ChartSaveBmpDialog.DefaultExt = "bmp"
        Me.ChartSaveBmpDialog.Filter = "BMPファイル(*.BMP)|*.bmp|全てのファイル(*.*)|*.*"
        '
        'ChartSaveEmfDialog
        '
        Me.ChartSaveEmfDialog.DefaultExt = "emf"
        Me.ChartSaveEmfDialog.Filter = "メタファイル(*.emf)|*.emf|全てのファイル(*.*)|*.*"
        '
        'R2ChartPanel
        '
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "R2ChartPanel"
        Me.Size = New System.Drawing.Size(648, 504)
        Me.Panel1.ResumeLayout(False)
        CType(Me.Chart3D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.DividerPanel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.DividerPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.DividerPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents positiveCorrelationLabel As System.Windows.Forms.Label

#End Region

End Class

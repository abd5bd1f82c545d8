''' <summary>
''' Shows an AnalyzedData result as a set of tabs, one result panel per tab. Assigning AnalyzedData,
''' directly or through the second constructor, creates each panel on first use and adds it as a
''' docked tab page, then gives it the same data so it rebuilds itself. Tabs appear in call order:
''' information, 3D chart, then selected factors, which is created only when SelectedFactor is set.
''' Later assignments reuse the existing panels instead of adding tabs.
''' </summary>
Public Class ResultForm

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Public Sub New(ByVal parameter As AnalyzedData)
        ' Runs the designer setup first so _tabControl exists before the setter below adds pages.
        Me.New()

        Me.AnalyzedData = parameter
    End Sub


    Private _analyzedData As AnalyzedData
    Public Property AnalyzedData() As AnalyzedData
        Get
            Return _analyzedData
        End Get
        Set(ByVal Value As AnalyzedData)
            _analyzedData = Value

            'Value が Nothing の時はなにもしない
            If _analyzedData Is Nothing Then Return

            Me.UpdateInformationPanel()
            Me.UpdateR2ChartPanel()

            Me.UpdateSelectedFactorsPanel()
        End Set
    End Property

    Private _r2ChartPanel As ResultPanel
    Private Sub UpdateR2ChartPanel()
        If _r2ChartPanel Is Nothing Then
            _r2ChartPanel = New R2ChartPanel()
            Me.AddTabPage(_r2ChartPanel, "3Dグラフ")
        End If

        ' Assigning data to an already created panel makes it run its Initialize again without
        ' adding another tab.
        _r2ChartPanel.AnalyzedData = Me.AnalyzedData
    End Sub

    Private _informationPanel As ResultPanel
    Private Sub UpdateInformationPanel()
        'ユーザー コントロールを生成する
        If _informationPanel Is Nothing Then
            _informationPanel = New InformationPanel()
            Me.AddTabPage(_informationPanel, "情報")
        End If

        _informationPanel.AnalyzedData = Me.AnalyzedData
    End Sub

    Private _selectedFactorsPanel As ResultPanel
    Private Sub UpdateSelectedFactorsPanel()
        '選択された要素がなければなにもしない
        If _analyzedData.SelectedFactor Is Nothing Then Return

        If _selectedFactorsPanel Is Nothing Then
            _selectedFactorsPanel = New SelectedFactorsPanel()
            Me.AddTabPage(_selectedFactorsPanel, "選択された要素")
        End If

        _selectedFactorsPanel.AnalyzedData = Me.AnalyzedData
    End Sub

    Private Sub AddTabPage(ByVal panel As ResultPanel, ByVal title As String)
        Dim page As New TabPage(title)
        ' Filling the page lets the panel resize along with the tab control.
        panel.Dock = DockStyle.Fill
        page.Controls.Add(panel)
        _tabControl.Controls.Add(page)
    End Sub

End Class

' Main window that loads a Bix-pp file or a saved analysis, runs wizard-driven analyses on it and
' saves the result as XML. Toolbar buttons and menu items both route to the same private actions,
' and opening a Bix-pp file starts the EOD wizard straight away. Each executor reports back
' through AnalyzeFinished, whose handler stores the new result, marks it unsaved and queues
' UpdatePanels on the form's thread. The shared fields _analyzedData, _saved and
' _analyzedDataFileName decide when the user is asked to save before an open or close, and whether
' Save writes to the known file or asks for a name.
Imports Lanmerel.Bixpp
Imports Lanmerel.Wizard
Imports Lanmerel.BixAnalyzer.EODWizard
Imports Lanmerel.BixAnalyzer.StepwizeWizard

Public Class BixAnalyzerMainForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    Dim _bixppOpener As New Lanmerel.Bixpp.BixppOpener
    ''' <summary>
    ''' Stays Nothing until a file is opened; the unsaved-result prompts and both save paths check
    ''' it before doing anything.
    ''' </summary>
    Dim _analyzedData As AnalyzedData
    Dim resultPanels As New ArrayList
    ''' <summary>
    ''' Starts True so the first open or a close with no analysis run gives no save prompt.
    ''' </summary>
    Dim _saved As Boolean = True

    Private Sub BixAnalyzerMainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' An empty name means the result has no file yet, so SaveAnalyzedData falls through to Save
    ''' As.
    ''' </summary>
    Private _analyzedDataFileName As String = ""

    ''' <summary>
    ''' Dispatch is by the button's Tag string; a tag matching none of these does nothing, and the
    ''' SelectedFactor tag runs the stepwise wizard.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim tag As Object = e.Button.Tag
        If tag = "OpenBixpp" Then
            OpenBixpp()
        ElseIf tag = "OpenAnalyzedData" Then
            OpenAnalyzedData()
        ElseIf tag = "SaveAnalyzedData" Then
            SaveAnalyzedData()
        ElseIf tag = "EOD" Then
            EOD()
        ElseIf tag = "SelectedFactor" Then
            Stepwize()
        End If
    End Sub

    ''' <summary>
    ''' Results replace the whole current data object and count as unsaved; BeginInvoke posts
    ''' UpdatePanels to the form's message loop so control updates happen on the thread that owns
    ''' the form.
    ''' </summary>
    Private Sub Executor_Finished(ByVal sender As Object, ByVal e As AnalyzeFinishedEventArgs)
        _analyzedData = e.AnalyzedData
        _saved = False
        Me.BeginInvoke(New MethodInvoker(AddressOf UpdatePanels))
    End Sub

    ''' <summary>
    ''' If the embedded frame.ico cannot be found or read, the exception is swallowed and the dialog
    ''' keeps its default icon; the stream is closed either way.
    ''' </summary>
    Private Function CreateWizardDialog(ByVal wizard As Lanmerel.Wizard.Wizard) As Lanmerel.Wizard.WizardDialog
        Dim stream As System.IO.Stream
        Dim wizardDialog As New Lanmerel.Wizard.WizardDialog(wizard)
        Try
            Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
            stream = assembly.GetManifestResourceStream("frame.ico")
            wizardDialog.Icon = New System.Drawing.Icon(stream)
        Catch ex As Exception
        Finally
            If Not stream Is Nothing Then stream.Close()
        End Try
        Return wizardDialog
    End Function

    Private Sub OpenBixpp()
        ' Unsaved-result prompt: Cancel aborts the open, Yes saves first, No discards the result.
        If Not _saved And Not _analyzedData Is Nothing Then
            Dim result As DialogResult = MessageBox.Show( _
                Me, "解析結果が保存されていません。保存しますか？", "キャプション", MessageBoxButtons.YesNoCancel)
            If result = DialogResult.Cancel Then
                Exit Sub
            ElseIf result = DialogResult.Yes Then
                SaveAnalyzedData()
                ' A cancelled or failed save keeps the unsaved result.
                If Not _saved Then Exit Sub
            ElseIf result = DialogResult.No Then
            End If
        End If

        If Me.OpenBixppDialog.ShowDialog(Me) = DialogResult.OK Then
            Try
                ' The old result is replaced only after the file has been read, so a failed open
                ' keeps it.
                Dim data As New AnalyzedData
                data.BIX_pp = _bixppOpener.Open(OpenBixppDialog.FileName)
                _analyzedData = data
            Catch ex As System.InvalidOperationException
                MessageBox.Show("選択されたファイルはBix-pp(version 2.0)形式ではありません。")
                Console.WriteLine(ex)
                Exit Sub
            Catch ex As System.NullReferenceException
                Console.WriteLine(ex)
                MessageBox.Show(ex.Message)
                Exit Sub
            Catch ex As Exception
                Console.WriteLine(ex)
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            Try
                ' The freshly loaded data goes straight into the EOD wizard; _saved is left as is
                ' and only becomes False when an analysis finishes.
                EOD()
                ' The new data has no file yet, so the next Save asks for a name.
                _analyzedDataFileName = ""
            Catch ex As Exception
                Console.WriteLine(ex)
            End Try
        End If
    End Sub

    Private Sub OpenAnalyzedData()
        ' Same save prompt as OpenBixpp, so the current result is never dropped without a choice.
        If Not _saved And Not _analyzedData Is Nothing Then
            Dim result As DialogResult = MessageBox.Show( _
                Me, "解析結果が保存されていません。保存しますか？", "キャプション", MessageBoxButtons.YesNoCancel)
            If result = DialogResult.Cancel Then
                Exit Sub
            ElseIf result = DialogResult.Yes Then
                SaveAnalyzedData()
                ' A cancelled or failed save keeps the unsaved result.
                If Not _saved Then Exit Sub
            ElseIf result = DialogResult.No Then
            End If
        End If

        If Me.OpenAnalyzedDataDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim stream As IO.FileStream
            Try
                stream = New IO.FileStream(Me.OpenAnalyzedDataDialog.FileName, IO.FileMode.Open)
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(AnalyzedData))
                ' XmlSerializer reports malformed or foreign XML as InvalidOperationException,
                ' which is caught below as "not analysis data".
                _analyzedData = serializer.Deserialize(stream)
                _analyzedDataFileName = Me.OpenAnalyzedDataDialog.FileName
                ' A loaded file counts as saved and becomes the target of later plain Saves.
                _saved = True
                UpdatePanels()
            Catch ex As System.InvalidOperationException
                MessageBox.Show("選択されたファイル解析データではありません。")
                Exit Sub
            Catch ex As System.IO.FileNotFoundException
                MessageBox.Show("選択されたファイルが存在しません。")
                Exit Sub
            Catch ex As System.NullReferenceException
                MessageBox.Show(ex.Message)
                Exit Sub
            Catch ex As Exception
                Console.WriteLine(ex)
                Exit Sub
            Finally
                ' Runs on every path, including the Exit Sub in each Catch, so the file handle is
                ' always released.
                If Not stream Is Nothing Then
                    stream.Close()
                End If
            End Try
        End If
    End Sub

    Private Sub SaveAnalyzedData()
        If _analyzedData Is Nothing Then
            Exit Sub
        End If
        ' Example: after opening a saved analysis the name is set and Save overwrites it silently;
        ' after opening a Bix-pp file it is empty and a dialog is shown.
        If _analyzedDataFileName.Equals("") Then
            SaveAsAnalyzedData()
        Else
            SaveAnalyzedData(_analyzedDataFileName)
        End If
    End Sub

    Private Sub SaveAsAnalyzedData()
        If _analyzedData Is Nothing Then
            Exit Sub
        End If

        ' Choosing Cancel in the dialog leaves _saved untouched, which callers read as an aborted
        ' save.
        If Me.SaveAnalyzedDataDialog.ShowDialog(Me) = DialogResult.OK Then
            SaveAnalyzedData(Me.SaveAnalyzedDataDialog.FileName)
        End If
    End Sub

    Private Sub SaveAnalyzedData(ByVal fileName As String)
        Dim stream As IO.FileStream
        Try
            ' FileMode.Create truncates an existing file, so a failed Serialize can leave it
            ' partly written.
            stream = New IO.FileStream(fileName, IO.FileMode.Create)
            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(AnalyzedData))
            serializer.Serialize(stream, _analyzedData)

            _saved = True
            _analyzedDataFileName = fileName
            SaveAnalyzedDataButton.Enabled = Not _saved
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Callers check _saved after saving, so a failure here stops the pending open or
            ' close.
            _saved = False
        Finally
            If Not stream Is Nothing Then
                stream.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Any exception, such as AllFactor being empty so that index 0 fails, is logged and leaves the
    ''' panels as they were.
    ''' </summary>
    Private Sub UpdatePanels()
        Try
#Region "InformationPanel"
            ' With no RMatrix on the first factor, only the information panel is usable; the
            ' selected-factors button, chart and grid are disabled.
            If _analyzedData.AllFactor(0).RMatrix Is Nothing Then
                SelectedFactorsButton.Enabled = False
                InformationPanel1.Enabled = True
                ' The panel shows the target's name, so it gets data that has a target.
                If Not _analyzedData.TargetFactor Is Nothing Then InformationPanel1.AnalyzedData = _analyzedData
                R2ChartPanel1.Enabled = False
                EodResultGridPanel1.Enabled = False
            Else

                SelectedFactorsButton.Enabled = True
                InformationPanel1.Enabled = True
                R2ChartPanel1.Enabled = True
                EodResultGridPanel1.Enabled = True

                InformationPanel1.AnalyzedData = _analyzedData
                R2ChartPanel1.AnalyzedData = _analyzedData
                EodResultGridPanel1.AnalyzedData = _analyzedData

            End If
#End Region
#Region "SelectedFactorPanel"
            ' The selected-factors panel only gets data once a selection exists.
            If _analyzedData.SelectedFactor Is Nothing Then
                SelectedFactorsPanel1.Enabled = False
            Else
                SelectedFactorsPanel1.Enabled = True
                SelectedFactorsPanel1.AnalyzedData = _analyzedData
            End If
#End Region
#Region "ToolBar"
            SaveAnalyzedDataButton.Enabled = Not _saved
            ' Once data is shown the EOD wizard can be rerun on it.
            EODButton.Enabled = True
#End Region
        Catch ex As Exception
            Console.WriteLine(ex)
        End Try

    End Sub

    Private Sub UpdatePanel(ByVal control As Control, ByVal panel As ResultPanel)
        ' Skipping a panel that is already present avoids clearing and re-adding the same control.
        If control.Controls.Contains(panel) Then
            Exit Sub
        End If
        control.Controls.Clear()
        control.Controls.Add(panel)
        Exit Sub
    End Sub

    Private Sub EOD()
        ' The wizard is seeded with the current data, which may still be Nothing.
        Dim wizard As AnalyzeWizardForm = New EODWizard2.EODWizard(_analyzedData)
        If wizard.ShowDialog(Me) = DialogResult.OK Then
            ' The executor works on the wizard's copy of the data and returns its result only
            ' through AnalyzeFinished; a cancelled wizard changes nothing.
            Dim executor As AnalyzeExecutor = New EODWizard.EODExecutor(wizard.AnalyzedData)
            AddHandler executor.AnalyzeFinished, AddressOf Executor_Finished
            executor.Execute()
        End If
    End Sub

    Private Sub Stepwize()
        ' Mirrors EOD with the stepwise wizard and executor, feeding the same Executor_Finished
        ' handler.
        Dim wizard As New StepwizeWizard.StepwizeWizard(_analyzedData)
        If wizard.ShowDialog(Me) = DialogResult.OK Then
            Dim executor As AnalyzeExecutor = New StepwizeWizard.StepwizeExecutor(wizard.AnalyzedData)
            AddHandler executor.AnalyzeFinished, AddressOf Executor_Finished
            executor.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Menu items 2 to 5 mirror the toolbar's open and save actions, and item 5 always shows the
    ''' Save As dialog.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        OpenBixpp()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        OpenAnalyzedData()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        SaveAnalyzedData()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        SaveAsAnalyzedData()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        ' Closing goes through the Closing handler, so the unsaved-result prompt still applies.
        Me.Close()
    End Sub

    Private Sub BixAnalyzerMainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Setting e.Cancel keeps the form open; choosing No lets it close and discards the result.
        If Not _saved And Not _analyzedData Is Nothing Then
            Dim result As DialogResult = MessageBox.Show( _
                Me, "解析結果が保存されていません。保存しますか？", "キャプション", MessageBoxButtons.YesNoCancel)
            If result = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf result = DialogResult.Yes Then
                SaveAnalyzedData()
                ' A cancelled or failed save keeps the form open with its unsaved result.
                e.Cancel = Not _saved
            ElseIf result = DialogResult.No Then
            End If
        End If
    End Sub
End Class

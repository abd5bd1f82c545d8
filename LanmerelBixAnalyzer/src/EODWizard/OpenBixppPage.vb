' Lets the user choose a file, open it as a Bix-pp document, and store it on the wizard's shared
' AnalyzedData visitor, where TargetFactorPage later reads it. The opener is created on Load, so
' the reference button depends on Load having run. UpdateStatus is the single place that sets the
' error text, the page-complete flag and the error icon together.
Imports Lanmerel.Bixpp.Schema20

Namespace EODWizard
Public Class OpenBixppPage
    Inherits Lanmerel.Wizard.WizardPage

#Region " Windows フォーム デザイナで生成されたコード "

    Private bixpp As BIX_pp
    Private _bixppOpener As Lanmerel.Bixpp.BixppOpener

#End Region

    Private Sub OpenBixppPage_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        Me._bixppOpener = New Lanmerel.Bixpp.BixppOpener
        Me.bixppErrorProvider.SetIconAlignment( _
            Me.fileNameTextBox, ErrorIconAlignment.MiddleLeft)
    End Sub
    Private Sub referenceButton_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles referenceButton.Click

        Dim ret As DialogResult = Me.OpenFileDialog1.ShowDialog()
        ' A cancelled dialog leaves the text box, the stored document and the completion state
        ' unchanged.
        If ret <> DialogResult.OK Then Exit Sub

        Me.fileNameTextBox.Text = Me.OpenFileDialog1.FileName

        Try
            Me.bixpp = Me._bixppOpener.Open(Me.OpenFileDialog1.FileName)
            ' A document is published only when it opened without throwing.
            CType(Me.Wizard.WizardVisitor, AnalyzedData).BIX_pp = Me.bixpp
            Me.UpdateStatus(Nothing)
        Catch ex As InvalidOperationException
            Me.UpdateStatus( _
                "選択されたファイルはBix-pp(version 2.0)形式ではありません。")
        Catch ex As NullReferenceException
            Me.UpdateStatus( _
                "選択されたファイルが存在しません。")
        Catch ex As Exception
            ' Any other failure shows the full exception text.
            Me.UpdateStatus(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' A Nothing message clears the error icon and completes the page, while any text blocks it.
    ''' </summary>
    Private Sub UpdateStatus(ByVal message As String)
        Me.ErrorMessage = message
        Me.SetPageComplete(message Is Nothing)
        Me.bixppErrorProvider.SetError(Me.fileNameTextBox, message)
    End Sub
    
End Class
End Namespace

Imports System.Windows.Forms
Imports Lanmerel.Wizard

Public Class WizardDialogTests
    ''' <summary>
    ''' A minimal two-page wizard: each page is marked complete, so Next and Finish are allowed at
    ''' once, and PerformFinish records that it ran and returns True.
    ''' </summary>
    Private Class TwoPageWizard
        Inherits Lanmerel.Wizard.Wizard
        Public Finished As Boolean

        Public Overrides Sub AddPages()
            For Each name As String In New String() {"first", "second"}
                Dim page As New WizardPage()
                page.Name = name
                page.SetPageComplete(True)
                AddPage(page)
            Next
        End Sub

        Public Overrides Function PerformFinish() As Boolean
            Finished = True
            Return True
        End Function
    End Class

    Private Shared Sub Click(ByVal dialog As WizardDialog, ByVal buttonName As String)
        ' Find searches all nested controls by Name and takes the first match; with no match,
        ' index 0 of the empty result throws.
        CType(dialog.Controls.Find(buttonName, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub NextMovesToSecondPageAndFinishCallsPerformFinish()
        Dim wizard As New TwoPageWizard()
        Using dialog As New WizardDialog(wizard)
            dialog.Show()
            ' The dialog opens on the page that was added first.
            Assert.Same(wizard.GetPage("first"), dialog.GetCurrentPage())

            Click(dialog, "nextButton")
            Assert.Same(wizard.GetPage("second"), dialog.GetCurrentPage())
            ' Moving on shows the new page and hides the old one.
            Assert.True(wizard.GetPage("second").Visible)
            Assert.False(wizard.GetPage("first").Visible)

            Click(dialog, "finishButton")
            Assert.True(wizard.Finished)
            ' After PerformFinish returns True, the dialog's result must be OK.
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
        End Using
    End Sub
End Class

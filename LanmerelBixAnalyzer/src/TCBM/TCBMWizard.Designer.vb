Namespace TCBM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TCBMWizard
    Inherits Lanmerel.BixAnalyzer.AnalyzeWizardForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private WithEvents Wizard As Gui.Wizard.Wizard
    Private WithEvents outputErrorPage As Gui.Wizard.WizardPage
    Friend WithEvents Header1 As Gui.Wizard.Header
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TCBMWizard))
        Me.Wizard = New Gui.Wizard.Wizard
        Me.outputErrorPage = New Gui.Wizard.WizardPage
        Me.Header1 = New Gui.Wizard.Header
        Me.Wizard.SuspendLayout()
        Me.outputErrorPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'Wizard
        '
        Me.Wizard.Controls.Add(Me.outputErrorPage)
        Me.Wizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Wizard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wizard.Location = New System.Drawing.Point(0, 0)
        Me.Wizard.Name = "Wizard"
        Me.Wizard.Pages.AddRange(New Gui.Wizard.WizardPage() {Me.outputErrorPage})
        Me.Wizard.Size = New System.Drawing.Size(472, 326)
        Me.Wizard.TabIndex = 0
        '
        'outputErrorPage
        '
        Me.outputErrorPage.Controls.Add(Me.Header1)
        Me.outputErrorPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.outputErrorPage.IsFinishPage = False
        Me.outputErrorPage.Location = New System.Drawing.Point(0, 0)
        Me.outputErrorPage.Name = "outputErrorPage"
        Me.outputErrorPage.Size = New System.Drawing.Size(472, 278)
        Me.outputErrorPage.TabIndex = 1
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.SystemColors.Control
        Me.Header1.CausesValidation = False
        Me.Header1.Description = "Description"
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Image = CType(resources.GetObject("Header1.Image"), System.Drawing.Image)
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(472, 64)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Title"
        '
        'TCBMWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(472, 326)
        Me.Controls.Add(Me.Wizard)
        Me.Name = "TCBMWizard"
        Me.Text = "TCBMWizard"
        Me.Wizard.ResumeLayout(False)
        Me.outputErrorPage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

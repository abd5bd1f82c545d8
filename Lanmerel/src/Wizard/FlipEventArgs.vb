' Event data that carries the WizardVisitor given at construction and exposes it read-only.
Namespace Wizard
Public Class FlipEventArgs
    Inherits EventArgs
    Private _wizardVisitor As WizardVisitor
    Public Sub New(ByVal Wizardvisitor As WizardVisitor)
        _wizardVisitor = Wizardvisitor
    End Sub
    Public ReadOnly Property WizardVisitor() As WizardVisitor
        Get
            Return _wizardVisitor
        End Get
    End Property
End Class
End Namespace

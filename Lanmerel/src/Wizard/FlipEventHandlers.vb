Namespace Wizard
''' <summary>Handler of WizardPage.NextFlipped.</summary>
Public Delegate Sub NextFlippedEventHandler(ByVal sender As Object, ByVal e As FlipEventArgs)
''' <summary>Handler of WizardPage.PreviousFlipped.</summary>
Public Delegate Sub PreviousFlippedEventHandler(ByVal sender As Object, ByVal e As FlipEventArgs)
End Namespace

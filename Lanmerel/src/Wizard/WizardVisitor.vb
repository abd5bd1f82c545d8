' Declares an empty abstract base class that only subclasses can instantiate.
Namespace Wizard

	Public MustInherit Class WizardVisitor

		Public Sub New()
		End Sub

	End Class

End Namespace

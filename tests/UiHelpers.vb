Imports System.Reflection
Imports System.Windows.Forms

''' <summary>Reaches the designer's private controls of the program's forms and panels.</summary>
Friend Module UiHelpers
    Friend Function Member(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner, Nothing)
    End Function

    Friend Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = text AndAlso c.Visible Then Return CType(c, Button)
            Dim found As Button = FindButton(c, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function
End Module

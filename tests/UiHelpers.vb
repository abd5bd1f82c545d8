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

    ''' <summary>
    ''' Answers the modal dialogs that open from now on, in turn, one answer each: the button with
    ''' that text, or for a path, the path typed into the file dialog's name box and then Open. A
    ''' dialog without that button is left alone.
    ''' </summary>
    Friend Function Answer(ByVal owner As Form, ByVal ParamArray answers As String()) As Timer
        Dim pending As New Queue(Of String)(answers)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If dialog Is owner OrElse Not dialog.Modal OrElse pending.Count = 0 Then Continue For
                                       Dim text As String = pending.Peek()
                                       Dim button As Button = FindButton(dialog, If(text.Contains("/"), "Open", text))
                                       If button IsNot Nothing AndAlso answered.Add(dialog) Then
                                           pending.Dequeue()
                                           If text.Contains("/") Then dialog.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = text
                                           button.PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function
End Module

Imports System.Windows.Forms
Imports Lanmerel.BixAnalyzer

Public Class PeriodSearchWizardTests
    <Fact>
    Public Sub NextNextFinishStoresTargetPeriodsAndSameDayFactors()
        Dim data As New AnalyzedData()
        ' Only BIX_pp is carried over; AllFactor is read from data after the wizard is shown, so
        ' the wizard fills it from BIX_pp.
        data.BIX_pp = PeriodSearchTests.LoadFactors().BIX_pp
        Using form As New EODWizard2.EODWizard(data)
            form.Show()
            Application.DoEvents()
            Dim wizard As Control = CType(Member(form, "Wizard"), Control)
            Dim combo As ComboBox = CType(Member(form, "FactorComboBox"), ComboBox)

            ' With no factor chosen, Next must be disabled; choosing factor 1 lets the wizard move
            ' on.
            combo.SelectedIndex = -1
            Assert.False(FindButton(wizard, "Next >").Enabled)
            combo.SelectedItem = data.AllFactor.GetFactorByIndex(1)
            FindButton(wizard, "Next >").PerformClick()

            ' Page two sets a maximum lag of 6, a maximum term of 5 and a minimum lag of 2.
            CType(Member(form, "maxReturnUpDown"), NumericUpDown).Value = 6
            CType(Member(form, "maxTermUpDown"), NumericUpDown).Value = 5
            CType(Member(form, "minReturnUpDown"), NumericUpDown).Value = 2
            FindButton(wizard, "Next >").PerformClick()

            Dim sameDay As CheckedListBox = CType(Member(form, "currentDayListBox"), CheckedListBox)
            ' Page three lists three of the four factors for same-day use, and factor 4 is
            ' checked.
            Assert.Equal(3, sameDay.Items.Count)
            sameDay.SetItemChecked(sameDay.Items.IndexOf(data.AllFactor.GetFactorByIndex(4)), True)
            FindButton(wizard, "Finish").PerformClick()

            Assert.Equal(DialogResult.OK, form.DialogResult)
        End Using
        Assert.Equal("Target", data.TargetFactor.Name)
        Assert.Equal(New Integer() {6, 5, 2}, New Integer() {data.MaxReturnDays, data.MaxAverageTerm, data.MinReturnDays})
        ' AllFactor is counted from 0, so AllFactor(3) is factor 4, the only one marked to use
        ' same-day data.
        Assert.Equal(New Boolean() {False, False, True}, New Boolean() {data.AllFactor(1).UseCurrentDay, data.AllFactor(2).UseCurrentDay, data.AllFactor(3).UseCurrentDay})

        ' Reopened: the stored periods come back, and a factor unchecked now loses same-day data.
        Using form As New EODWizard2.EODWizard(data)
            form.Show()
            Application.DoEvents()
            Dim wizard As Control = CType(Member(form, "Wizard"), Control)
            FindButton(wizard, "Next >").PerformClick()
            ' Reopening with the same data must restore 6, 5 and 2 to the spin boxes.
            Assert.Equal(New Decimal() {6, 5, 2}, New Decimal() {CType(Member(form, "maxReturnUpDown"), NumericUpDown).Value, CType(Member(form, "maxTermUpDown"), NumericUpDown).Value, CType(Member(form, "minReturnUpDown"), NumericUpDown).Value})
            FindButton(wizard, "Next >").PerformClick()
            Dim sameDay As CheckedListBox = CType(Member(form, "currentDayListBox"), CheckedListBox)
            sameDay.SetItemChecked(sameDay.Items.IndexOf(data.AllFactor.GetFactorByIndex(4)), False)
            FindButton(wizard, "Finish").PerformClick()
        End Using
        ' Unchecking factor 4 and pressing Finish again must clear its same-day flag.
        Assert.False(data.AllFactor(3).UseCurrentDay)
    End Sub
End Class

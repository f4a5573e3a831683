''' <summary>
''' Drives a freshly shown Form1 through its boxes and buttons, then checks the field values and any
''' message box raised. Answer runs an action while a 50 ms Windows Forms timer polls
''' Application.OpenForms. Because that timer ticks on the UI thread, it can answer a modal box
''' while the action waits inside it. Each test builds its form with Shown and disposes it through
''' Using, and asserts Nothing from Answer where no box may appear.
''' </summary>
Public Class Form1Tests

    ' Runs act on a shown Form1 and answers the first message box it raises with reply.
    ' Returns the box's text, or Nothing when none showed.
    Private Shared Function Answer(act As Action, Optional reply As DialogResult = DialogResult.OK) As String
        Dim seen As String = Nothing
        Dim poll As New Timer With {.Interval = 50}
        AddHandler poll.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    ' A form counts as the message box only if it has the private msgbox_text
                    ' field, so Form1 itself is skipped.
                    Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If text IsNot Nothing AndAlso box.Visible Then
                        ' Stopping first keeps a later tick from answering a second box, so only
                        ' the first one is recorded.
                        poll.Stop()
                        seen = text.GetValue(box)
                        ' Setting DialogResult closes the modal box, which lets the call inside
                        ' act return.
                        box.DialogResult = reply
                        Exit For
                    End If
                Next
            End Sub
        poll.Start()
        Try
            act()
        Finally
            ' Stopping in Finally ends polling even when act throws, so the timer cannot answer
            ' boxes in later tests.
            poll.Stop()
        End Try
        Return seen
    End Function

    Private Shared Function Shown() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub SalaryBoxPutsZeroBackForNonNumericEntry()
        Using form = Shown()
            Assert.Null(Answer(Sub() form.TxtNominalSalary.Text = "500000"))
            Assert.Equal("يجب ادخال قيمة رقمية", Answer(Sub() form.TxtNominalSalary.Text = "abc"))
            ' After rejecting "abc" the form writes "0" back rather than keeping the bad entry.
            Assert.Equal("0", form.TxtNominalSalary.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChildrenBoxPutsZeroBackWhenEmptied()
        Using form = Shown()
            ' Married enables the children box, so the entries below are taken as input.
            form.CobSocialstatus.SelectedItem = "متزوج"
            Assert.Null(Answer(Sub() form.TxtChildren.Text = "3"))
            Assert.Equal("يجب ادخال قيمة رقمية", Answer(Sub() form.TxtChildren.Text = ""))
            Assert.Equal("0", form.TxtChildren.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SocialStatusEnablesChildrenAndSpouseStatus()
        Using form = Shown()
            form.CobSocialstatus.SelectedItem = "متزوج"
            Assert.True(form.TxtChildren.Enabled)
            Assert.True(form.CobCasePair.Enabled)
            form.TxtChildren.Text = "2"
            ' Divorced keeps the children box enabled and its value, but disables the spouse
            ' status.
            form.CobSocialstatus.SelectedItem = "مطلق"
            Assert.True(form.TxtChildren.Enabled)
            Assert.False(form.CobCasePair.Enabled)
            Assert.Equal("2", form.TxtChildren.Text)
            form.CobSocialstatus.SelectedItem = "اعزب"
            Assert.False(form.TxtChildren.Enabled)
            Assert.False(form.CobCasePair.Enabled)
            ' Single disables both and resets children to "0".
            Assert.Equal("0", form.TxtChildren.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Each row is salary, gender, status, spouse status (blank where not set), children and the
    ''' expected tax text. Salaries with commas are accepted, and 100000 for a single man gives "0".
    ''' </summary>
    <Theory>
    <InlineData("1,000,000", "ذكر", "اعزب", "", "0", "89270.5")>
    <InlineData("600000", "ذكر", "متزوج", "موظف/موظفة", "2", "29020.6")>
    <InlineData("600000", "ذكر", "متزوج", "كاسب/ربة بيت", "0", "4625.3")>
    <InlineData("300000", "انثى", "اعزب", "", "0", "287.49")>
    <InlineData("450000", "انثى", "مطلق", "", "1", "2583.7")>
    <InlineData("400000", "انثى", "ارمل", "", "0", "916.7")>
    <InlineData("700000", "انثى", "متزوج", "عاجز", "0", "9708.1")>
    <InlineData("100000", "ذكر", "اعزب", "", "0", "0")>
    Public Sub CalculateWorksOutTheTax(salary As String, gender As String, status As String, spouse As String, children As String, tax As String)
        Using form = Shown()
            form.TxtNominalSalary.Text = salary
            form.CobGender.SelectedItem = gender
            form.CobSocialstatus.SelectedItem = status
            If spouse <> "" Then form.CobCasePair.SelectedItem = spouse
            form.TxtChildren.Text = children
            ' Nothing here means the calculation raised no message box.
            Assert.Null(Answer(AddressOf form.ButTaxExpense.PerformClick))
            Assert.Equal(tax, form.Txttax.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Each row fills one more input than the last, so the message names the first one missing and
    ''' Txttax stays empty.
    ''' </summary>
    <Theory>
    <InlineData("", "", "", "يجب ادخل الراتب الاسمي")>
    <InlineData("500000", "", "", "اختيار الجنس")>
    <InlineData("500000", "ذكر", "", "يجب اختيار الحالة الاجتماعية للموظف")>
    <InlineData("500000", "انثى", "متزوج", "يجب اختيار حالة الزوج")>
    Public Sub CalculateAsksForWhatIsMissing(salary As String, gender As String, status As String, message As String)
        Using form = Shown()
            form.TxtNominalSalary.Text = salary
            If gender <> "" Then form.CobGender.SelectedItem = gender
            If status <> "" Then form.CobSocialstatus.SelectedItem = status
            Assert.Equal(message, Answer(AddressOf form.ButTaxExpense.PerformClick))
            Assert.Equal("", form.Txttax.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndNoKeepsTheWindow()
        Using form = Shown()
            ' Replying No to the exit question must leave the form visible.
            Assert.Equal("هل انت متأكد من الخروج ؟", Answer(AddressOf form.ButExit.PerformClick, DialogResult.No))
            Assert.True(form.Visible)
        End Using
    End Sub

End Class

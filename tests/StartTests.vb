' The tests share Application.OpenForms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub StartOpensForm1AsMainWindow()
        Dim run As New Threading.Thread(Sub() GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        run.SetApartmentState(Threading.ApartmentState.STA)
        run.Start()
        Dim shown As Form1 = Nothing
        For i = 1 To 200
            shown = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
            If shown IsNot Nothing AndAlso shown.Visible Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.True(shown IsNot Nothing AndAlso shown.Visible)
        Assert.Equal(2, shown.CobGender.Items.Count)
        shown.Invoke(Sub() shown.Close())
        ' Closing the main form ends the program's run.
        Assert.True(run.Join(10000))
    End Sub

End Class

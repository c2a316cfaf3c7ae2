Public Class MainFormTests

    <Fact> Public Sub MainFormOpensTheShippedSchema()
        Dim form = NewMainForm()
        Assert.Equal(3L, CLng(Scalar(form, "SELECT COUNT(*) FROM PERIOD_TYPE")))
        form.Dispose()
    End Sub

End Class

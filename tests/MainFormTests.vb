Public Class MainFormTests

    ' A saved row's state before the save reaches the status bar through the save callback.
    <Fact> Public Sub SavedRowStateReachesStatusBar()
        Dim form = NewMainForm()
        Dim categories As DataSet = New belnotec.dsCategory()
        categories.Tables("Category").Rows.Add(Nothing, 7, "Rent")
        ' The program names these parameters with hidden strings; here they carry the insert's own names.
        form._categoryInsertVdbCommand.Parameters.AddRange(New VistaDB.Provider.VistaDBParameter() {New VistaDB.Provider.VistaDBParameter("@UserID", VistaDB.VistaDBType.Int, 4, "UserID"), New VistaDB.Provider.VistaDBParameter("@DESCR", VistaDB.VistaDBType.VarChar, 200, "DESCR")})
        form.UpdateTransactionRow(form._categoryDataAdapter, categories, "Category")
        Assert.Equal("Rent", Scalar(form, "SELECT DESCR FROM CATEGORY WHERE UserID = 7"))
        Assert.Equal("Added", form.StatusPanelLeft.Text)
        form.Dispose()
    End Sub

End Class

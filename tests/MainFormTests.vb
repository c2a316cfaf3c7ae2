Imports belnotec.BudgetSwift.Gui.Dialogs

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

    ' The splash runs on a thread of its own; the start sets its status and closes it from another,
    ' and each change is made on the splash's thread.
    <Fact> Public Sub SplashTakesStatusAndCloseFromTheStartingThread()
        Dim waitFor = Sub(done As Func(Of Boolean))
                          For i As Integer = 1 To 40
                              If done() Then Exit For
                              Threading.Thread.Sleep(50)
                          Next
                      End Sub
        SplashScreen.ShowSplashScreen()
        waitFor(Function() SplashScreen.SplashForm IsNot Nothing AndAlso SplashScreen.SplashForm.Visible AndAlso SplashScreen.SplashForm.IsHandleCreated)
        Dim splash = SplashScreen.SplashForm
        Dim changedOn As New List(Of Integer)
        AddHandler splash.StatusLabel.TextChanged, Sub() changedOn.Add(Threading.Thread.CurrentThread.ManagedThreadId)
        AddHandler splash.FormClosed, Sub() changedOn.Add(Threading.Thread.CurrentThread.ManagedThreadId)
        SplashScreen.SetStatus("Loading :one")
        waitFor(Function() changedOn.Count = 1)
        Assert.Equal("Loading :one", splash.StatusLabel.Text)
        SplashScreen.CloseForm(False)
        Assert.Equal("Loading...", splash.StatusLabel.Text)
        Assert.True(splash.AutoCloseTimer.Enabled)
        SplashScreen.CloseForm(True)
        Assert.Null(SplashScreen.SplashForm)
        waitFor(Function() changedOn.Count = 3)
        Assert.Equal(3, changedOn.Count)
        Assert.DoesNotContain(Threading.Thread.CurrentThread.ManagedThreadId, changedOn)
    End Sub

End Class

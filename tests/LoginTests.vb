Imports belnotec
Imports belnotec.BudgetSwift.Startup

''' <summary>
''' xUnit makes a new instance of this class for each test and calls Dispose after it, so every test
''' starts from its own main form and, through NewMainForm, its own empty database.
''' </summary>
Public Class LoginTests
    Implements IDisposable

    ' Forms of the running test, disposed after it even when it fails.
    Private main As BudgetSwift = NewMainForm()
    ''' <summary>
    ''' Replaced on each ShowLogin call, which disposes the previous dialog first, so at most one
    ''' Login is open at a time.
    ''' </summary>
    Private login As Login
    ''' <summary>
    ''' Set only by the callout test; it stays Nothing elsewhere, so Dispose skips it.
    ''' </summary>
    Private owner As Form

    Public Sub Dispose() Implements IDisposable.Dispose
        If login IsNot Nothing Then login.Dispose()
        If owner IsNot Nothing Then owner.Dispose()
        main.Dispose()
    End Sub

    Private Function Field(ByVal name As String) As Control
        ' Find searches nested controls as well (True); indexing with (0) throws when no control
        ' has that name, so a renamed control fails the test here.
        Return login.Controls.Find(name, True)(0)
    End Function

    Private Sub ShowLogin(ByVal name As String, ByVal password As String, ByVal newPassword As String)
        If login IsNot Nothing Then login.Dispose()
        ' The dialog signs in to the main form passed as m_Parent: the tests read that form's
        ' m_userid and query its database afterwards.
        login = New Login With {.m_Parent = main}
        login.Show()
        ' Handles pending window messages so the dialog has finished showing before its fields are
        ' filled in.
        Application.DoEvents()
        Field("txtUserName").Text = name
        Field("txtPassword").Text = password
        Field("txtNewPassword").Text = newPassword
    End Sub

    ' The one open callout of the dialog has its pointer's tip (10 px in, at its bottom) on the top middle of the field.
    Private Sub AssertCalloutAt(ByVal name As String)
        ' Single throws on zero or several callouts, so this also checks that a new callout
        ' replaces the previous one rather than stacking.
        Dim tip As Callout = login.OwnedForms.OfType(Of Callout)().Single()
        Dim target As Control = Field(name)
        Assert.True(tip.Visible)
        ' Worked example from the callout test: an 80-pixel-wide target gives a middle of 40, so
        ' tip.Left + 10 lands 40 pixels right of the target's left edge, and tip.Bottom lands on
        ' the target's top edge, both on the screen.
        Assert.Equal(target.PointToScreen(New Point(target.Width \ 2, 0)), New Point(tip.Left + 10, tip.Bottom))
    End Sub

    Private Sub AddUser(ByVal name As String, ByVal password As String)
        ' Stores the password as TripleDesCipher bytes, the same form the dialog reads back;
        ' Scalar binds @p0 and @p1 to the values in order.
        Scalar(main, "INSERT INTO BUDGETSWIFT_USERS (USERNAME, PASSWORD) VALUES (@p0, @p1)", name, New TripleDesCipher().Encrypt(password))
    End Sub

    ''' <summary>
    ''' Trace: with an empty name the callout starts on btnAddNew, then Add New and OK both move it
    ''' to the name box; with a name but mismatched passwords ("pw" and "px") it moves to the
    ''' password box, and no user row is written.
    ''' </summary>
    <Fact> Public Sub EmptyNameOrMismatchedPasswordsShowACalloutAndWriteNothing()
        ShowLogin("", "pw", "pw")
        AssertCalloutAt("btnAddNew")
        login.BtnAddNewClick(Nothing, Nothing)
        AssertCalloutAt("txtUserName")
        login.BtnOKClick(Nothing, Nothing)
        AssertCalloutAt("txtUserName")
        Field("txtUserName").Text = "ann"
        Field("txtNewPassword").Text = "px"
        login.BtnAddNewClick(Nothing, Nothing)
        AssertCalloutAt("txtPassword")
        Assert.Equal(0L, CLng(Scalar(main, "SELECT COUNT(*) FROM BUDGETSWIFT_USERS")))
    End Sub

    ''' <summary>
    ''' In a fresh database the first account gets user id 1; a second Add New with the same name is
    ''' refused, and the count stays at 1.
    ''' </summary>
    <Fact> Public Sub NewAccountIsStoredAndSignsIn()
        ShowLogin("ann", "pw", "pw")
        login.BtnAddNewClick(Nothing, Nothing)
        Assert.Equal("pw", New TripleDesCipher().Decrypt(CType(Scalar(main, "SELECT PASSWORD FROM BUDGETSWIFT_USERS WHERE USERNAME = 'ann'"), Byte())))
        Assert.Equal(1, main.m_userid)
        Assert.Equal(DialogResult.OK, login.DialogResult)
        Assert.True(login.IsDisposed)
        ShowLogin("ann", "other", "other")
        login.BtnAddNewClick(Nothing, Nothing)
        AssertCalloutAt("txtUserName")
        Assert.Equal(1L, CLng(Scalar(main, "SELECT COUNT(*) FROM BUDGETSWIFT_USERS")))
    End Sub

    ''' <summary>
    ''' A wrong password leaves m_userid at -1, is refused for Delete as well as for OK, and the
    ''' dialog stays open.
    ''' </summary>
    <Fact> Public Sub WrongPasswordIsRefused()
        AddUser("ann", "pw")
        ShowLogin("ann", "px", "")
        login.BtnOKClick(Nothing, Nothing)
        Assert.Equal(-1, main.m_userid)
        AssertCalloutAt("txtUserName")
        login.BtnDeleteClick(Nothing, Nothing)
        AssertCalloutAt("txtUserName")
        Assert.Equal(1L, CLng(Scalar(main, "SELECT COUNT(*) FROM BUDGETSWIFT_USERS")))
        Assert.False(login.IsDisposed)
    End Sub

    <Fact> Public Sub DeleteRemovesTheAccount()
        AddUser("ann", "pw")
        AddUser("bob", "pw")
        ShowLogin("ann", "pw", "")
        ' Closes the confirmation box that the delete shows.
        Answered(Sub() login.BtnDeleteClick(Nothing, Nothing))
        Assert.Equal("bob", Scalar(main, "SELECT USERNAME FROM BUDGETSWIFT_USERS"))
        Assert.Equal(1L, CLng(Scalar(main, "SELECT COUNT(*) FROM BUDGETSWIFT_USERS")))
        Assert.Equal("", Field("txtUserName").Text)
    End Sub

    ''' <summary>
    ''' The owner is placed at 100,120 by hand; the target is 80 wide, so the pointer tip must sit
    ''' 40 pixels into it on its top edge. A form shown modelessly is disposed when it is closed,
    ''' which the last assert relies on.
    ''' </summary>
    <Fact> Public Sub CalloutOpensBesideItsTargetAndCloses()
        owner = New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(100, 120)}
        Dim target As New TextBox With {.Location = New Point(40, 30), .Width = 80}
        owner.Controls.Add(target)
        owner.Show()
        Dim tip As New Callout(owner, target, "Some text")
        tip.Show()
        Assert.Equal("Some text", tip.MessageLabel.Text)
        Assert.Same(owner, tip.Owner)
        Assert.Equal(target.PointToScreen(New Point(40, 0)), New Point(tip.Left + 10, tip.Bottom))
        tip.Close()
        Assert.True(tip.IsDisposed)
    End Sub

    ''' <summary>
    ''' Encryption gives the same bytes for the same text, and a one-letter case change gives
    ''' different bytes.
    ''' </summary>
    <Fact> Public Sub PasswordsEncryptToBytesThatDecryptBack()
        Dim cipher As New TripleDesCipher()
        Dim bytes As Byte() = cipher.Encrypt("secret")
        Assert.NotEqual(System.Text.Encoding.UTF8.GetBytes("secret"), bytes)
        Assert.Equal("secret", cipher.Decrypt(bytes))
        Assert.NotEqual(bytes, cipher.Encrypt("secreT"))
    End Sub

End Class

Imports belnotec.BudgetSwift.Startup

''' <summary>
''' Presents a sign-in dialog that checks a user name and password against the BUDGETSWIFT_USERS
''' table, and can also add or delete users. All database work goes through the connection owned by
''' m_Parent, so m_Parent must be assigned before the form is shown. Each operation opens that
''' connection if needed and closes it afterward. On a match, setm_userid copies the USERID to the
''' parent and the dialog closes with DialogResult OK, while Cancel closes it with DialogResult
''' Cancel. Messages appear in a Callout held in m_tip, and removeCallout runs before each new one
''' so only one is open at a time.
''' </summary>
Public Class Login

    ''' <summary>
    ''' Handlers are attached here with AddHandler rather than Handles clauses, so this must come
    ''' after InitializeComponent has created the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler Me.txtUserName.KeyDown, AddressOf Me.TxtUserNameKeyDown
        AddHandler Me.txtPassword.KeyDown, AddressOf Me.TxtPasswordKeyDown
        AddHandler Me.btnOK.Click, AddressOf Me.BtnOKClick
        AddHandler Me.btnCancel.Click, AddressOf Me.BtnCancelClick
        AddHandler Me.btnAddNew.Click, AddressOf Me.BtnAddNewClick
        AddHandler Me.btnDelete.Click, AddressOf Me.BtnDeleteClick
        AddHandler Me.btnHelp.Click, AddressOf Me.BtnHelpClick
        AddHandler Me.Shown, AddressOf Me.LoginShown
        AddHandler Me.LostFocus, AddressOf Me.Login_LostFocus
    End Sub

    'form variables
    Public m_Parent As belnotec.BudgetSwift.Startup.BudgetSwift
    ''' <summary>
    ''' Holds the open callout, or Nothing. Cancel and losing focus also close and clear it.
    ''' </summary>
    Private m_tip As Callout

    ''' <summary>
    ''' Runs once the form is on screen and counts the existing users. When the table is empty, it
    ''' goes straight to the first-account prompt.
    ''' </summary>
    Public Sub LoginShown(ByVal sender As Object, ByVal e As EventArgs)

        ' open up a new loading form
        Dim objFrmLoading As New Loading()
        Dim vdbconnection As VistaDB.Provider.VistaDBConnection
        Dim vdbCMD As New VistaDB.Provider.VistaDBCommand

        vdbconnection = m_Parent.DbConnection

        Dim userCount As Integer
        Me.Refresh()

        ' The Loading window is shown and refreshed before the query because the query runs on the
        ' UI thread and would otherwise block painting.
        objFrmLoading.Show()
        objFrmLoading.Refresh()

        If vdbconnection.State <> ConnectionState.Open Then vdbconnection.Open()
        vdbCMD.Connection = vdbconnection

        vdbCMD.CommandText = "SELECT COUNT(*) FROM BUDGETSWIFT_USERS"

        ' COUNT(*) returns one row, so the scalar is the number of users, converted here to
        ' Integer.
        userCount = vdbCMD.ExecuteScalar
        vdbconnection.Close()

        objFrmLoading.Close()
        objFrmLoading = Nothing

        If userCount = 0 Then

            NewUserCallout()

        End If


    End Sub

    Public Sub NewUserCallout()

        'delete any open callouts
        removeCallout()

        Dim myTime As String
        Dim sTheMsg As String
        Dim myFormat As New System.Globalization.DateTimeFormatInfo

        myFormat.AMDesignator = "AM" ' If 12-hour time.
        myFormat.PMDesignator = "PM" ' If 12-hour time.

        ' The fixed AM/PM designators make "tt" yield exactly "AM" or "PM" in any culture, so the
        ' comparison holds. For example, 09:30 gives "morning", and 13:00 or later gives
        ' "afternoon".
        myTime = IIf(Now.ToString("tt", myFormat) = "AM", "morning", "afternoon")


        sTheMsg = "Good " & myTime & "!!! Create your account password and " & _
            "enter a name for yourself to get up and running."

        m_tip = New Callout(Me, btnAddNew, sTheMsg)

        m_tip.Show()

        txtUserName.Focus()
    End Sub

    Private Sub removeCallout()
        'close the callout if it's already open
        If m_tip IsNot Nothing Then
            m_tip.Close()
            m_tip = Nothing
        End If

    End Sub

    Public Sub TxtUserNameKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        'If the txtUserName has focus and Enter is pressed, do the same as the OK button.
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the textbox from processing Enter further. The OK
            ' handler ignores its arguments, so Nothing is passed.
            e.Handled = True
            BtnOKClick(Nothing, Nothing)
        End If
    End Sub

    Public Sub TxtPasswordKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        'If the txtpass has focus and Enter is pressed, do the same as the OK button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            BtnOKClick(Nothing, Nothing)
        End If
    End Sub


    Public Sub BtnHelpClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Opens the topic html\login.html from the help source named "eBookkeeper", with this form
        ' as parent.
        System.Windows.Forms.Help.ShowHelp(Me, "eBookkeeper", System.Windows.Forms.HelpNavigator.Topic, "html\login.html")
    End Sub

    ''' <summary>
    ''' An empty user name only shows a callout. Otherwise, the name and encrypted password are
    ''' matched in one query, and a nonzero USERID signs the user in.
    ''' </summary>
    Public Sub BtnOKClick(ByVal sender As Object, ByVal e As EventArgs)

        If txtUserName.Text = String.Empty Then
            removeCallout()

            Dim sTheMsg As String
            sTheMsg = "Sorry to bother you again, but you gotta enter a user name."
            m_tip = New Callout(Me, txtUserName, sTheMsg)

            m_tip.Show()

            txtUserName.Focus()


        Else


            Dim cryptCom As New TripleDesCipher
            Dim vdbCMD As New VistaDB.Provider.VistaDBCommand
            Dim vdbconnection As VistaDB.Provider.VistaDBConnection = m_Parent.DbConnection
            ' A match requires Encrypt to give the same output here as it did when the row was
            ' inserted.
            Dim vdbParameter As New VistaDB.Provider.VistaDBParameter("@Password", cryptCom.Encrypt(Me.txtPassword.Text))
            Dim vdbUserParameter As New VistaDB.Provider.VistaDBParameter("@UserName", Me.txtUserName.Text)
            Dim i As Integer
            Dim objFrmLoading As New Loading
            objFrmLoading.Show()
            objFrmLoading.Refresh()

            If vdbconnection.State <> ConnectionState.Open Then vdbconnection.Open()
            vdbCMD.Connection = vdbconnection
            vdbCMD.Parameters.Clear()
            vdbCMD.Parameters.Add(vdbParameter)
            vdbCMD.Parameters.Add(vdbUserParameter)

            ' look for user in database that matches the name provided and the password
            vdbCMD.CommandText = "SELECT USERID FROM BUDGETSWIFT_USERS WHERE USERNAME = @UserName AND PASSWORD = @Password"
            ' When no row matches, ExecuteScalar returns Nothing, which converts to 0, so 0 sends
            ' control to the failure branch.
            i = vdbCMD.ExecuteScalar
            vdbconnection.Close()
            objFrmLoading.Close()
            objFrmLoading = Nothing

            If i <> 0 Then
                'Authenticated User

                setm_userid(i)
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                removeCallout()

                Dim sTheMsg As String
                sTheMsg = "Your password is not correct.  Please check the name you entered and try again."
                m_tip = New Callout(Me, txtUserName, sTheMsg)

                m_tip.Show()

                txtUserName.Focus()

                ' Storing -1 overwrites any earlier USERID in the parent after a failed attempt.
                setm_userid(-1)

            End If

        End If

    End Sub

    Public Sub BtnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        removeCallout()
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Requires a non-empty name and identical PASSWORD and NEW PASSWORD fields. After the insert,
    ''' it signs in at once through BtnOKClick with the same fields, which closes the dialog with
    ''' OK.
    ''' </summary>
    Public Sub BtnAddNewClick(ByVal sender As Object, ByVal e As EventArgs)
        'Add a user name to the authenticated users file and
        'a password to their access file.

        If txtUserName.Text = String.Empty Then
            removeCallout()
            Dim sTheMsg As String
            sTheMsg = "Gotta enter a user name!"
            m_tip = New Callout(Me, txtUserName, sTheMsg)

            m_tip.Show()

            txtUserName.Focus()


        ElseIf txtPassword.Text = txtNewPassword.Text Then
            'Add Name to user file
            Dim cryptCom As New TripleDesCipher
            Dim vdbCMD As New VistaDB.Provider.VistaDBCommand
            Dim vdbconnection As VistaDB.Provider.VistaDBConnection = m_Parent.DbConnection
            Dim vdbParameter As New VistaDB.Provider.VistaDBParameter("@Password", cryptCom.Encrypt(Me.txtPassword.Text))
            Dim vdbUserParameter As New VistaDB.Provider.VistaDBParameter("@UserName", Me.txtUserName.Text)

            ' Any exception in this block, including one raised by the follow-up BtnOKClick, is
            ' reported with the duplicate-name message.
            Try
                If vdbconnection.State <> ConnectionState.Open Then vdbconnection.Open()
                vdbCMD.Connection = vdbconnection
                vdbCMD.Parameters.Clear()
                vdbCMD.Parameters.Add(vdbParameter)
                vdbCMD.Parameters.Add(vdbUserParameter)

                vdbCMD.CommandText = "INSERT INTO BUDGETSWIFT_USERS (USERNAME, PASSWORD) " & _
                "VALUES (@UserName, @Password)"

                vdbCMD.ExecuteNonQuery()
                vdbconnection.Close()

                BtnOKClick(Nothing, Nothing)

            Catch

                removeCallout()

                Dim sTheMsg As String
                sTheMsg = "User name already exists. Try another."
                m_tip = New Callout(Me, txtUserName, sTheMsg)

                m_tip.Show()

                txtUserName.Focus()

            End Try
        Else

            removeCallout()

            Dim sTheMsg As String
            sTheMsg = "Passwords do not match...  Make sure you type your new password " & _
                "correctly in both the PASSWORD and NEW PASSWORD fields."
            ' This callout points at the password box because the mismatch is between the two
            ' password fields.
            m_tip = New Callout(Me, txtPassword, sTheMsg)

            m_tip.Show()

            txtPassword.Focus()
        End If

    End Sub

    Private Sub Login_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        removeCallout()
    End Sub


    ''' <summary>
    ''' Deletes only after the same name-and-password lookup used for sign-in succeeds. The DELETE
    ''' repeats both conditions, so only rows matching the pair are removed.
    ''' </summary>
    Public Sub BtnDeleteClick(ByVal sender As Object, ByVal e As EventArgs)
        'delete a name from the authenticated users file and remove their access.

        Dim cryptCom As New TripleDesCipher
        Dim vdbCMD As New VistaDB.Provider.VistaDBCommand
        Dim vdbconnection As VistaDB.Provider.VistaDBConnection = m_Parent.DbConnection
        Dim vdbParameter As New VistaDB.Provider.VistaDBParameter("@Password", cryptCom.Encrypt(Me.txtPassword.Text))
        Dim vdbUserParameter As New VistaDB.Provider.VistaDBParameter("@UserName", Me.txtUserName.Text)
        Dim i As Integer
        removeCallout()

        If vdbconnection.State <> ConnectionState.Open Then vdbconnection.Open()
        vdbCMD.Connection = vdbconnection
        vdbCMD.Parameters.Clear()
        vdbCMD.Parameters.Add(vdbParameter)
        vdbCMD.Parameters.Add(vdbUserParameter)

        ' look for user in database that matches the name provided and the password
        vdbCMD.CommandText = "SELECT USERID FROM BUDGETSWIFT_USERS WHERE USERNAME = @UserName AND PASSWORD = @Password"
        i = vdbCMD.ExecuteScalar
        vdbconnection.Close()


        'First, it will verify the name and password match
        If i <> 0 Then

            'Second, it will delete the name
            If vdbconnection.State <> ConnectionState.Open Then vdbconnection.Open()
            ' The connection was closed after the lookup, so it is reopened and the same two
            ' parameters are re-added for the DELETE.
            vdbCMD.Connection = vdbconnection
            vdbCMD.Parameters.Clear()
            vdbCMD.Parameters.Add(vdbParameter)
            vdbCMD.Parameters.Add(vdbUserParameter)

            vdbCMD.CommandText = "DELETE FROM BUDGETSWIFT_USERS WHERE USERNAME = @UserName AND PASSWORD = @Password"
            i = vdbCMD.ExecuteNonQuery
            vdbconnection.Close()

            MessageBox.Show("User deleted.")

            'reset the boxes so that the app can be started again.

            txtUserName.Text = String.Empty
            ' Clearing all three fields leaves the form ready for another sign-in or a new
            ' account.
            txtPassword.Text = String.Empty
            txtNewPassword.Text = String.Empty
            txtUserName.Focus()

        Else

            removeCallout()

            Dim sTheMsg As String
            sTheMsg = "Your password is not correct.  Please check the name you entered and try again."
            m_tip = New Callout(Me, txtUserName, sTheMsg)

            m_tip.Show()

            txtUserName.Focus()

            setm_userid(-1)

        End If
    End Sub

    ''' <summary>
    ''' Writes the id to the parent and builds AppConstants.DefaultText from it. For example, id 7
    ''' gives "DEBELTS: 7", and a failure gives "DEBELTS: -1".
    ''' </summary>
    Private Sub setm_userid(ByVal p_m_userid As Integer)
        'set the Parent's m_userid to the userid from the db
        m_Parent.m_userid = p_m_userid
        AppConstants.DefaultText = "DEBELTS: " & p_m_userid
    End Sub

End Class

Imports VistaDB.Provider
Namespace BudgetSwift.Startup
''' <summary>
''' A settings dialog that edits one user's name, pay period, pay milestone date and net income, and
''' separately changes that user's password. On Load it copies the first row of the parent's
''' user-specific table into the controls. On OK it validates the inputs. If that table is empty it
''' inserts a new row through the parent's data adapter; otherwise it runs a parameterized UPDATE on
''' the parent's connection and refills the table. All data access goes through the dataset,
''' adapter, connection and user id held by m_Parent, so it must be set before the form loads. The
''' password button checks the current password against the stored encrypted value before writing
''' the new one.
''' </summary>
Public Class UserPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load and every button handler dereference this, so the caller has to assign it before
    ''' showing the dialog.
    ''' </summary>
    Public m_Parent As BudgetSwift

#Region " Windows Form Designer generated code "
    
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'currency label takes its symbol from the global environment
        lblCurrencySymbol.Text = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol
        AddHandler btnChangePassword.Click, AddressOf Me.BtnChangePasswordClick
        AddHandler btnOK.Click, AddressOf Me.BtnOKClick
        AddHandler Load, AddressOf Me.UserPreferencesLoad
        AddHandler btnCancel.Click, AddressOf Me.BtnCancelClick
        AddHandler btnHelp.Click, AddressOf Me.BtnHelpClick
        ' Load calls Focus before the form is visible, so Shown sets the focus again once the form
        ' is on screen.
        AddHandler Shown, AddressOf Me.UserPreferencesShown
    End Sub

#End Region

    Private Sub BtnHelpClick(ByVal sender As Object, ByVal e As System.EventArgs)
        System.Windows.Forms.Help.ShowHelp(Me, "haskey.chm", HelpNavigator.Topic, "/html/setup/Preferences.htm")
    End Sub

    Private Sub UserPreferencesLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        FormStyling.ApplyFlatStyleToForm(Me)

        ' Only row 0 of the view's copy is read. An empty table leaves the designer defaults, and
        ' OK then inserts instead of updating.
        If m_Parent.pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows.Count > 0 Then

            ' A DBNull name becomes an empty string, because CStr would throw on DBNull. The other
            ' three columns are cast directly.
            txtUserName.Text = CStr(IIf(IsDBNull(m_Parent.pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows(0)("usrName")), String.Empty, m_Parent.pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows(0)("usrName")))
            txtPayPeriod.Text = CStr(m_Parent.pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows(0)("PayPeriod"))
            dtpPayMilestone.Value = CDate(m_Parent.pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows(0)("PayMilestone"))
            ' For example, 1234.5 is shown as "1,234.50"; OK strips the comma before its numeric
            ' check.
            _amountTextBox.Text = Format(m_Parent.pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows(0)("NetIncome"), "#,##0.00")

        End If

        txtUserName.Focus()
    End Sub

    Private Sub BtnOKClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Checks run in order: name, pay period (non-empty, then numeric), amount (non-empty, then
        ' numeric). Each failure focuses the offending box and returns before the Try, so nothing
        ' touches the database.
        If txtUserName.Text = String.Empty Then
            MessageBox.Show("You must enter a name")
            txtUserName.Focus()

            Exit Sub
        End If

        ' Only the literal "$" and "," characters are removed, so "$1,234.50" becomes "1234.50".
        _amountTextBox.Text = _amountTextBox.Text.Replace("$", String.Empty)
        _amountTextBox.Text = _amountTextBox.Text.Replace(",", String.Empty)

        If txtPayPeriod.Text = String.Empty Then
            MessageBox.Show("You must enter a pay period")
            txtPayPeriod.Focus()

            Exit Sub
        End If

        If Not IsNumeric(txtPayPeriod.Text) Then
            MessageBox.Show("You must enter a numeric value")
            txtPayPeriod.Focus()

            Exit Sub
        End If

        _amountTextBox.Text = _amountTextBox.Text.Replace("$", String.Empty)
        _amountTextBox.Text = _amountTextBox.Text.Replace(",", String.Empty)

        If _amountTextBox.Text = String.Empty Then
            MessageBox.Show("You must enter a numeric value for Minimum Amount")
            _amountTextBox.Focus()

            Exit Sub
        End If

        If Not IsNumeric(_amountTextBox.Text) Then
            MessageBox.Show("You must enter a numeric value for Minimum Amount")
            _amountTextBox.Focus()

            Exit Sub
        End If

        ' Read in Finally to decide whether to refresh the parent and close the dialog.
        Dim saved As Boolean = False
        Try
            Dim dr As DataRow

            ' An empty table means this user has no settings row yet, so one is built keyed by the
            ' parent's current user id.
            If m_Parent.pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows.Count = 0 Then
                dr = m_Parent.pDsUserSpecific1.GetUserSpecificTable().NewRow

                dr("UserID") = m_Parent.m_userid
                dr("usrName") = txtUserName.Text
                dr("PayPeriod") = txtPayPeriod.Text
                dr("PayMilestone") = BudgetCalc.DateOnly(New VistaDB.VistaDBTypes.VistaDBDateTime(dtpPayMilestone.Value)).Value
                dr("NetIncome") = _amountTextBox.Text

                m_Parent.pDsUserSpecific1.GetUserSpecificTable().Rows.Add(dr)

                ' GetChanges hands the adapter only the newly added row; AcceptChanges then marks
                ' it unchanged so it is not sent again.
                m_Parent.pDaUserSpecific.Update(m_Parent.pDsUserSpecific1.GetUserSpecificTable().GetChanges)

                m_Parent.pDsUserSpecific1.AcceptChanges()

                saved = True
                ' Exit Sub inside Try still runs Finally, which closes the connection and, since
                ' saved is True, refreshes the parent and closes the dialog.
                Exit Sub
            End If


            Dim cmd1 As New VistaDBCommand
            Dim cn1 As VistaDBConnection = m_Parent.DbConnection

            ' The validation above already rejected empty text, so these parameters always carry
            ' the entered values here.
            Dim pname As New VistaDBParameter("@userName", IIf(txtUserName.Text <> String.Empty, txtUserName.Text, Nothing))
            Dim pperiod As New VistaDBParameter("@PayPeriod", IIf(txtPayPeriod.Text <> String.Empty, txtPayPeriod.Text, Nothing))
            Dim pmilestone As New VistaDBParameter("@PayMilestone", BudgetCalc.DateOnly(New VistaDB.VistaDBTypes.VistaDBDateTime(dtpPayMilestone.Value)).Value)
            Dim pamount As New VistaDBParameter("@minimumAmount", IIf(_amountTextBox.Text <> String.Empty, _amountTextBox.Text, Nothing))
            ' The key is the UserID of the loaded row, matched against id_autokey.
            Dim pid As New VistaDBParameter("@id_autokey", m_Parent.pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows(0)("UserID"))

            ' The parent's shared connection is opened only if needed; Finally closes it on every
            ' path through the Try.
            If cn1.State <> ConnectionState.Open Then cn1.Open()

            With cmd1
                .Connection = cn1

                .Parameters.Clear()
                .Parameters.Add(pname)
                .Parameters.Add(pperiod)
                .Parameters.Add(pmilestone)
                .Parameters.Add(pamount)
                .Parameters.Add(pid)

                .CommandText = "UPDATE aaeuser SET UserName = @UserName,paymilestone=@paymilestone,payperiod=@payperiod,minimumamount=@minimumamount WHERE id_autokey = @id_autokey"

                .ExecuteScalar()

            End With

            ' Clearing and refilling makes the dataset reflect what the UPDATE actually stored.
            m_Parent.pDsUserSpecific1.Clear()
            m_Parent.pDaUserSpecific.Fill(m_Parent.pDsUserSpecific1.GetUserSpecificTable())
            saved = True

        Catch ex As Exception
            ' saved stays False here, so the dialog remains open after the error is shown.
            MessageBox.Show(ex.Message)
            ' A settings row added for this save goes again, so a retry adds it anew.
            m_Parent.pDsUserSpecific1.RejectChanges()

        Finally
            m_Parent.DbConnection.Close()
            ' A failed save leaves the dialog open with its entries.
            If saved Then
                ' The parent recalculates from the new settings before the dialog closes.
                m_Parent.UpdateBudgetItems()
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Works independently of OK and never closes the dialog.
    ''' </summary>
    Public Sub BtnChangePasswordClick(ByVal sender As Object, ByVal e As System.EventArgs)
        'encrypt password
        Dim cipher As New TripleDesCipher
        Dim cmd1 As New VistaDBCommand
        Dim cn1 As VistaDBConnection = m_Parent.DbConnection

        ' The entered current password is encrypted first, so the comparison happens on the stored
        ' ciphertext.
        Dim ppassword As New VistaDBParameter("@password", cipher.Encrypt(txtPassword.Text))
        Dim puser As New VistaDBParameter("@id_autokey", m_Parent.m_userid)

        If cn1.State <> ConnectionState.Open Then cn1.Open()

        With cmd1
            .Connection = cn1

            .Parameters.Clear()
            .Parameters.Add(ppassword)
            .Parameters.Add(puser)

            'validate password present before trying to change it
            .CommandText = "SELECT COUNT(*) FROM password WHERE id_autokey = @id_autokey AND [password] = @password"
            ' A count of zero means no password row for this user matches the entered password.
            Dim iPasses As Integer = CInt(.ExecuteScalar)

            If iPasses <> 0 Then
                'pass was present - ensure new entries match
                If txtNewPassword.Text = txtConfirmNewtextBox.Text Then
                    'new password is valid 
                    ppassword = New VistaDBParameter("@password", cipher.Encrypt(txtNewPassword.Text))
                    ' The command object is reused, so its parameters are rebuilt and the
                    ' collection cleared before the UPDATE.
                    puser = New VistaDBParameter("@id_autokey", m_Parent.m_userid)
                    If cn1.State <> ConnectionState.Open Then cn1.Open()

                    .Connection = cn1

                    .Parameters.Clear()
                    .Parameters.Add(ppassword)
                    .Parameters.Add(puser)

                    .CommandText = "UPDATE password SET [password] = @password WHERE id_autokey = @id_autokey"

                    .ExecuteNonQuery()

                    MessageBox.Show("Password has been successfully modified")
                Else
                    ' On a mismatch only the two new-password boxes are cleared; the current
                    ' password entry is kept.
                    MessageBox.Show("Passwords didn't match - please try again")
                    txtNewPassword.Text = String.Empty
                    txtConfirmNewtextBox.Text = String.Empty
                    txtNewPassword.Focus()
                End If
            Else
                MessageBox.Show("Original Password Unknown")
            End If

        End With
        ' This runs after each of the three message branches.
        cn1.Close()

    End Sub
   
    Public Sub BtnCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Nothing is written; edits made in the dialog are discarded.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Public Sub UserPreferencesShown(ByVal sender As Object, ByVal e As System.EventArgs)
        txtUserName.Focus()
    End Sub

   
End Class
End Namespace

' Shows a splash form on its own background STA thread, which runs a separate message loop, and
' closes it on request. Shared fields hold the single form and its thread, so only one splash
' exists at a time. Other threads call SetStatus and CloseForm, which marshal themselves onto the
' splash thread. A delayed close shows a final status and lets the form's timer finish the close;
' a click closes it at once.
Imports System.Threading
#Region "Custom SplashScreen code"
Namespace BudgetSwift.Gui.Dialogs
    Public Class SplashScreen

        Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
            AddHandler Me.Click, AddressOf SplashScreen_Click
            ' Needs a BackgroundImage from the designer, since the form is sized to match it.
            Me.ClientSize = Me.BackgroundImage.Size
        End Sub 'New

        Private Shared _appsplash As SplashScreen = Nothing
        Private Shared _splashThread As Thread = Nothing
        Shared _splashStatus As String
        Private fs As Double = 0.05
        Private fs2 As Double = 0.08
        Private fs5 As Double = 0.0
        Private fsRect As System.Drawing.Rectangle
        Private fs3 As Double = 0.000
        Private fs7 As Double = 0.015
        Private fs4 As Boolean = False
        Private fs8 As DateTime
        Private fs6 As Boolean = False
        Private progAmount As Integer = 1
        Private progValue As Integer = 0
        Private frames As ArrayList
        Private startTimes As ArrayList = New ArrayList
        Public Shared ReadOnly Property SplashForm As SplashScreen
            Get
                Return _appsplash
            End Get
        End Property
        Public Shared Sub ShowSplashScreen()
            ' Make sure it's only launched once, also while its thread has yet to make the form.
            If _splashThread IsNot Nothing Then
                Return
            End If
            ' The thread field is set before the form exists, so a second call returns even while
            ' the form is still being built.
            _splashThread = New Thread(New ThreadStart(AddressOf ShowForm))
            _splashThread.IsBackground = True
            ' Windows Forms needs a single-threaded apartment; as a background thread it does not
            ' keep the process alive.
            _splashThread.SetApartmentState(ApartmentState.STA)
            _splashThread.Start()
        End Sub 'ShowSplashScreen
        Private Shared Sub ShowForm()
            If _appsplash Is Nothing Then
                _appsplash = New SplashScreen
            End If
            ' Blocks this thread in the form's message loop until the form closes.
            Application.Run(_appsplash)
        End Sub 'ShowForm
        ' Tells the splash screen to close.
        Public Shared Sub CloseForm(ByVal immediate As Boolean)
            If _appsplash Is Nothing Then
                Return
            End If
            ' The form and its timer belong to the splash thread, so other threads hand the call to it.
            If Thread.CurrentThread IsNot _splashThread Then
                ' Invoke waits until the splash thread has run the call, then the caller returns.
                SplashForm.Invoke(New Action(Of Boolean)(AddressOf CloseForm), immediate)
                Return
            End If
            If Not immediate Then
                SplashForm.StatusLabel.Text = "Loading..."
                ' AutoCloseTimer_Tick later calls CloseForm(True); while the timer runs, SetStatus
                ' ignores updates, so "Loading..." stays shown.
                SplashForm.AutoCloseTimer.Enabled = True
            Else
                CloseFormInternal()
            End If
        End Sub 'CloseForm


        Private Shared Sub CloseFormInternal()
            SplashForm.AutoCloseTimer.Enabled = False
            ' Clearing the thread first lets ShowSplashScreen start a new splash once this one is
            ' gone.
            _splashThread = Nothing
            _appsplash.Close()
            _appsplash = Nothing
        End Sub 'CloseFormInternal

        Public Shared Sub SetStatus(ByVal newStatus As String)
            If (_appsplash Is Nothing OrElse SplashForm.AutoCloseTimer.Enabled) Then
                Return
            End If
            If Thread.CurrentThread IsNot _splashThread Then
                ' BeginInvoke queues the update without making the caller wait for the splash
                ' thread.
                SplashForm.BeginInvoke(New Action(Of String)(AddressOf SetStatus), newStatus)
                Return
            End If
            _splashStatus = newStatus
            SplashForm.StatusLabel.Text = newStatus
        End Sub
        Private Shared Sub SplashScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Stops a pending delayed close so the timer cannot tick after the form is closed.
            If (SplashForm.AutoCloseTimer.Enabled) Then SplashForm.AutoCloseTimer.Stop()
            CloseFormInternal()
        End Sub
        Private Shared Sub AutoCloseTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCloseTimer.Tick
            SplashForm.AutoCloseTimer.Stop()
            CloseForm(True)
        End Sub

        Private Sub StatusLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusLabel.Click
            SplashScreen_Click(Nothing, Nothing)
        End Sub

        Private Sub WebsiteLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebsiteLink.LinkClicked
            SplashScreen_Click(Nothing, Nothing)
        End Sub
    End Class
End Namespace
#End Region

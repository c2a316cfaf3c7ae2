' Stand-in for the Crownwood Magic wizard control and page, which no package registry serves: the
' selected page under a header with the titles, and Help, Back, Next, Finish and Cancel below it.
Namespace Crownwood.Magic.Controls
    ''' <summary>
    ''' Only Yes and No exist here. Magic's Status also has a Default value, which leaves the
    ''' control to decide a button's state for itself. In this stub, a button whose status was never
    ''' set reads as shown.
    ''' </summary>
    Public Enum Status
        Yes
        No
    End Enum

    Public Class WizardPage
        Inherits Panel
        Public Property CaptionTitle As String = ""
        Public Property SubTitle As String = ""
        Public Property FullPage As Boolean
        Public Property Selected As Boolean
    End Class

    Public Class WizardControl
        Inherits Control

        Private Const HeaderHeight As Integer = 80, ButtonsHeight As Integer = 36
        Private _index As Integer, _page As WizardPage
        Friend ReadOnly HelpButton, BackButton, NextButton, FinishButton, CancelButton As New Button
        Public ReadOnly Property WizardPages As New List(Of WizardPage)
        Public Property Title As String = ""

        Public Sub New()
            ResizeRedraw = True
            HelpButton.Text = "Help" : BackButton.Text = "< Back" : NextButton.Text = "Next >"
            FinishButton.Text = "Finish" : CancelButton.Text = "Cancel"
            Controls.AddRange(New Control() {HelpButton, BackButton, NextButton, FinishButton, CancelButton})
            AddHandler BackButton.Click, Sub(s, e) Go(-1)
            AddHandler NextButton.Click, Sub(s, e) Go(1)
        End Sub

        ' Setting it enters the page (when it exists) and calls the dialog's OnWizardPageEnter.
        Public Property SelectedIndex As Integer
            Get
                Return _index
            End Get
            Set(ByVal value As Integer)
                _index = value
                If value >= WizardPages.Count Then Return
                If _page IsNot Nothing Then _page.Visible = False : _page.Selected = False
                _page = WizardPages(value)
                If _page.Parent IsNot Me Then Controls.Add(_page)
                _page.Selected = True
                _page.Visible = True
                BackButton.Enabled = Find(-1) >= 0
                PerformLayout()
                Invalidate()
                Dim dialog As Forms.WizardDialog = TryCast(FindForm(), Forms.WizardDialog)
                ' Entering a page reaches only a hosting WizardDialog, through PageEnter. Magic's
                ' control raises a WizardPageEnter event instead, which any handler can take, and
                ' it also reports the page being left; this stub has no leave notification.
                If dialog IsNot Nothing Then dialog.PageEnter(_page, Me)
            End Set
        End Property

        ' Index of the nearest enabled page in the direction given, or -1.
        Private Function Find(ByVal direction As Integer) As Integer
            Dim i As Integer = _index + direction
            Do While i >= 0 AndAlso i < WizardPages.Count AndAlso Not WizardPages(i).Enabled
                i += direction
            Loop
            Return If(i < WizardPages.Count, i, -1)
        End Function

        Private Sub Go(ByVal direction As Integer)
            Dim i As Integer = Find(direction)
            If i >= 0 Then SelectedIndex = i
        End Sub

        Public Property EnableNextButton As Status
            Get
                Return If(NextButton.Enabled, Status.Yes, Status.No)
            End Get
            Set(ByVal value As Status)
                NextButton.Enabled = value = Status.Yes
            End Set
        End Property

        Public Property EnableFinishButton As Status
            Get
                Return If(FinishButton.Enabled, Status.Yes, Status.No)
            End Get
            Set(ByVal value As Status)
                FinishButton.Enabled = value = Status.Yes
            End Set
        End Property

        Public Property ShowNextButton As Status
            Get
                Return Shown(NextButton)
            End Get
            Set(ByVal value As Status)
                SetShown(NextButton, value)
            End Set
        End Property

        Public Property ShowFinishButton As Status
            Get
                Return Shown(FinishButton)
            End Get
            Set(ByVal value As Status)
                SetShown(FinishButton, value)
            End Set
        End Property

        Public Property ShowHelpButton As Status
            Get
                Return Shown(HelpButton)
            End Get
            Set(ByVal value As Status)
                SetShown(HelpButton, value)
            End Set
        End Property

        ' Visible reads False until the form is shown, so the status asked for is kept in Tag.
        Private Function Shown(ByVal b As Button) As Status
            Return If(Status.No.Equals(b.Tag), Status.No, Status.Yes)
        End Function

        Private Sub SetShown(ByVal b As Button, ByVal value As Status)
            b.Tag = value
            b.Visible = value = Status.Yes
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim x As Integer = Width - 6
            For Each b As Button In New Button() {CancelButton, FinishButton, NextButton, BackButton, HelpButton}
                If Shown(b) = Status.Yes Then
                    x -= b.Width
                    b.Location = New Point(x, Height - (ButtonsHeight + b.Height) \ 2)
                    x -= 4
                End If
            Next
            If _page IsNot Nothing Then
                Dim top As Integer = If(_page.FullPage, 0, HeaderHeight)
                _page.Bounds = New Rectangle(0, top, Width, Height - ButtonsHeight - top)
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.FillRectangle(Brushes.White, 0, 0, Width, HeaderHeight)
            g.DrawLine(SystemPens.ControlDark, 0, HeaderHeight - 1, Width, HeaderHeight - 1)
            g.DrawLine(SystemPens.ControlDark, 0, Height - ButtonsHeight, Width, Height - ButtonsHeight)
            Using bold As New Font(Font, FontStyle.Bold)
                g.DrawString(Title, bold, Brushes.Gray, 8, 6)
                If _page Is Nothing Then Return
                g.DrawString(_page.CaptionTitle, bold, Brushes.Black, 16, 24)
                g.DrawString(_page.SubTitle, Font, Brushes.Black, New RectangleF(24, 42, Width - 32, HeaderHeight - 44))
            End Using
        End Sub
    End Class
End Namespace

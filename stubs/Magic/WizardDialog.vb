' Stand-in for the Crownwood Magic wizard dialog, which no package registry serves: a form filled by
' its WizardControl, whose page changes and Finish, Help and Cancel buttons reach the hooks below.
Namespace Crownwood.Magic.Forms
    Public Class WizardDialog
        Inherits Form

        Protected ReadOnly WizardControl As New Crownwood.Magic.Controls.WizardControl

        Public Sub New()
            WizardControl.Dock = DockStyle.Fill
            Controls.Add(WizardControl)
            AddHandler WizardControl.FinishButton.Click, AddressOf OnFinishClick
            AddHandler WizardControl.HelpButton.Click, AddressOf OnHelpClick
            AddHandler WizardControl.CancelButton.Click, Sub(s, e) Close()
            CancelButton = WizardControl.CancelButton
        End Sub

        ' The pages are added after SelectedIndex is set, so the first page is entered on load.
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            WizardControl.SelectedIndex = WizardControl.SelectedIndex
        End Sub

        Friend Sub PageEnter(ByVal wp As Crownwood.Magic.Controls.WizardPage, ByVal wc As Crownwood.Magic.Controls.WizardControl)
            OnWizardPageEnter(wp, wc)
        End Sub

        Protected Overridable Sub OnWizardPageEnter(ByVal wp As Crownwood.Magic.Controls.WizardPage, ByVal wc As Crownwood.Magic.Controls.WizardControl)
        End Sub

        Protected Overridable Sub OnHelpClick(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Protected Overridable Sub OnFinishClick(ByVal sender As Object, ByVal e As EventArgs)
            DialogResult = DialogResult.OK
            Close()
        End Sub
    End Class
End Namespace

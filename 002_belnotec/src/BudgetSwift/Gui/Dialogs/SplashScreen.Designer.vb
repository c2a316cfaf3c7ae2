Namespace BudgetSwift.Gui.Dialogs
    Partial Class SplashScreen
        Inherits System.Windows.Forms.Form

        'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub 'Dispose

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        Friend WithEvents StatusLabel As System.Windows.Forms.Label
        Friend WithEvents AutoCloseTimer As System.Windows.Forms.Timer
        Friend WithEvents WebsiteLink As System.Windows.Forms.LinkLabel

#Region " Windows Form Designer generated code "
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SplashScreen))
            Me.StatusLabel = New System.Windows.Forms.Label
            Me.AutoCloseTimer = New System.Windows.Forms.Timer(Me.components)
            Me.WebsiteLink = New System.Windows.Forms.LinkLabel
            Me.SuspendLayout()
            '
            'StatusLabel
            '
            Me.StatusLabel.BackColor = System.Drawing.Color.Transparent
            Me.StatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
            Me.StatusLabel.Location = New System.Drawing.Point(16, 104)
            Me.StatusLabel.Name = "lblStatus"
            Me.StatusLabel.Size = New System.Drawing.Size(360, 32)
            Me.StatusLabel.TabIndex = 3
            Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
            '
            'AutoCloseTimer
            '
            Me.AutoCloseTimer.Interval = 4000
            '
            'WebsiteLink
            '
            Me.WebsiteLink.BackColor = System.Drawing.Color.Transparent
            Me.WebsiteLink.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.WebsiteLink.LinkColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
            Me.WebsiteLink.Location = New System.Drawing.Point(0, 232)
            Me.WebsiteLink.Name = "LinkLabel1"
            Me.WebsiteLink.Size = New System.Drawing.Size(216, 24)
            Me.WebsiteLink.TabIndex = 4
            Me.WebsiteLink.TabStop = True
            Me.WebsiteLink.Text = "open source Budget Swift"
            Me.WebsiteLink.TextAlign = System.Drawing.ContentAlignment.TopCenter
            Me.WebsiteLink.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
            '
            'SplashScreen
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(5.0!, 13.0!)
            Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
            Me.ClientSize = New System.Drawing.Size(392, 256)
            Me.Controls.Add(Me.WebsiteLink)
            Me.Controls.Add(Me.StatusLabel)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Me.Name = "SplashScreen"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "SplashScreen"
            Me.TopMost = True
            Me.ResumeLayout(False)

        End Sub

#End Region
    End Class
End Namespace

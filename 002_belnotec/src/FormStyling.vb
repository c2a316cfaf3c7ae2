''' <summary>
''' Sets FlatStyle.System on the button controls of a form and on those nested inside its child
''' controls. This happens only on Windows versions above 5.0, and only when a file exists at the
''' executable path plus a looked-up suffix.
''' </summary>
Friend Module FormStyling

    Public Sub ApplyFlatStyleToForm(ByRef frm As Form)
        ' For example, version 5.1 and version 6.0 pass the version test, but 5.0 does not.
        If (Environment.OSVersion.Version.Major > 5 Or (Environment.OSVersion.Version.Major = 5 And Environment.OSVersion.Version.Minor > 0)) And IO.File.Exists(Application.ExecutablePath & StringResources.LookupString(-1892260251)) Then
            Dim i As Integer
            For i = 0 To frm.Controls.Count - 1
                ' The BaseType test matches only types that derive directly from ButtonBase.
                If frm.Controls(i).GetType().BaseType Is GetType(ButtonBase) Then
                    CType(frm.Controls(i), ButtonBase).FlatStyle = FlatStyle.System
                End If
                ApplyFlatStyleToControl(frm.Controls(i))
            Next
        End If
    End Sub

    Private Sub ApplyFlatStyleToControl(ByVal ctl As Control)
        Dim i As Integer
        For i = 0 To ctl.Controls.Count - 1
            If ctl.Controls(i).GetType().BaseType Is GetType(ButtonBase) Then
                CType(ctl.Controls(i), ButtonBase).FlatStyle = FlatStyle.System
            End If
            ' The parent's count is above zero inside this loop, so every child is visited at
            ' every depth.
            If ctl.Controls.Count > 0 Then
                ApplyFlatStyleToControl(ctl.Controls(i))
            End If
        Next
    End Sub

End Module

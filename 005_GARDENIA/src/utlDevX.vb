' Sets the text color of DevExpress editors and style controls from shared color properties.
' SetForeColor picks the enabled or disabled color from the control's Enabled state at call time,
' so it must be called again after Enabled changes. SetForeColorError applies the error color
' whatever the state. A control of neither type is left unchanged.
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Friend Class utlDevX

    Private Shared Property mcolTextEnabledDefault As Color = Color.FromArgb(255, 68, 68, 68)
    Private Shared Property mcolTextEnabled As Color = Color.Black
    Private Shared Property mcolTextError As Color = Color.Red
    Private Shared Property mcolTextDisabled As Color = Color.FromArgb(255, 152, 152, 152)

    Public Shared Sub SetForeColor(ctl As Control)

        ' The two type checks are separate Ifs, not ElseIf, so a control that is both types has
        ' both appearance objects set.
        If TypeOf ctl Is BaseEdit Then
            Dim be As BaseEdit = ctl
            If ctl.Enabled Then
                be.Properties.Appearance.ForeColor = mcolTextEnabled
            Else
                be.Properties.Appearance.ForeColor = mcolTextDisabled
            End If
        End If

        ' Style controls keep their color on Appearance directly, while editors keep it under
        ' Properties.Appearance.
        If TypeOf ctl Is BaseStyleControl Then
            Dim bc As BaseStyleControl = ctl
            If ctl.Enabled Then
                bc.Appearance.ForeColor = mcolTextEnabled
            Else
                bc.Appearance.ForeColor = mcolTextDisabled
            End If
        End If

    End Sub
    Public Shared Sub SetForeColorError(ctl As Control)

        ' The Enabled state is not consulted here, so a disabled control in error also shows the
        ' error color.
        If TypeOf ctl Is BaseEdit Then
            Dim be As BaseEdit = ctl
            be.Properties.Appearance.ForeColor = mcolTextError
        End If

        If TypeOf ctl Is BaseStyleControl Then
            Dim bc As BaseStyleControl = ctl
            bc.Appearance.ForeColor = mcolTextError
        End If

    End Sub

End Class

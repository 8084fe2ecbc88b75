' Splash form that shows the product version and fades in, holds, then fades out. Three timers
' hand off in sequence: fade-in starts the hold timer, and the hold timer starts the fade-out.
Imports log4net

Public Class Zalraren_Splash
    Public Shared logger As log4net.ILog

    Private Sub Zalraren_Splash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'bij start
        Try
            logger = LogManager.GetLogger("TelveNor")
            Lblversion.Text = Application.ProductVersion

            Me.Show()
            Tmr_OpacityLoad.Enabled = True
        Catch ex As Exception
            logger.Error("Zalraren_Splash_Load() " & ex.Message)
            End
        End Try
    End Sub
    Private Sub Tmr_Splash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_Splash.Tick
        Tmr_Opacity.Enabled = True
        ' Disabling itself here makes the hold timer fire only once, so the wait is a single
        ' interval.
        Tmr_Splash.Enabled = False
    End Sub

    Private Sub Tmr_OpacityLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_OpacityLoad.Tick
        If Me.Opacity < 1 Then
            ' At 0.02 per tick, going from fully transparent to opaque takes about 50 ticks.
            Me.Opacity += 0.02
        Else
            Tmr_OpacityLoad.Enabled = False
            Tmr_Splash.Enabled = True
        End If
    End Sub

    Private Sub Tmr_Opacity_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_Opacity.Tick
        If Me.Opacity > 0 Then
            Me.Opacity -= 0.02
        Else
            Tmr_Opacity.Enabled = False
            ' When the form was opened with ShowDialog, setting DialogResult closes it and returns
            ' OK to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class

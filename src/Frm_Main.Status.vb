' Partial main ribbon form that declares the ribbon controls with event wiring, maps a
' record-light status to the picture shown in PB_RecLight, exposes the splash form reference and
' guards closing. The Status setter is the only shown place that changes the light image, so
' status changes should go through it. The closing handler reads Settings2.flgRecord to decide
' whether the window may close.
Imports log4net.Appender

Imports System.Xml.XPath

Imports AudioSoundRecorder
Imports C1.Win.Ribbon


Partial Public Class Frm_Main
   Inherits C1.Win.Ribbon.C1RibbonForm

   Private WithEvents RibbonSeparator3 As C1.Win.Ribbon.RibbonSeparator
   Private WithEvents TB_OutputMute As C1.Win.Ribbon.RibbonToggleButton
   Private WithEvents RibbonTabKwaliteit As C1.Win.Ribbon.RibbonTab
   Private WithEvents RibbonGroupKwaliteit As C1.Win.Ribbon.RibbonGroup
   Private WithEvents RibbonTextBoxMp3Kwaliteit As C1.Win.Ribbon.RibbonTextBox
   Private WithEvents RibbonSeparator4 As C1.Win.Ribbon.RibbonSeparator
   Private WithEvents RibbonButtonSetMp3 As C1.Win.Ribbon.RibbonButton
   Private WithEvents RibbonTopToolBar1 As C1.Win.Ribbon.RibbonTopToolBar
   Private WithEvents TB_AsioKaart As C1.Win.Ribbon.RibbonToggleButton
   Private WithEvents RibbonGroupPlanning As C1.Win.Ribbon.RibbonGroup
   Private WithEvents RB_Planning As C1.Win.Ribbon.RibbonButton
   Private WithEvents RibbonGroupLicentie As C1.Win.Ribbon.RibbonGroup
   Private WithEvents RibbonButtonLicentie2 As C1.Win.Ribbon.RibbonButton
   Private WithEvents RibbonButtonAbout As C1.Win.Ribbon.RibbonButton
   Private WithEvents RibbonButtonErrorLog As C1.Win.Ribbon.RibbonButton
   Private WithEvents RibbonButtonUpdate As C1.Win.Ribbon.RibbonButton
   Private WithEvents RibbonLabelVersion As C1.Win.Ribbon.RibbonLabel
   Private WithEvents RibbonSeparator5 As C1.Win.Ribbon.RibbonSeparator
   Private WithEvents RibbonButtonHistory As C1.Win.Ribbon.RibbonButton
   Private WithEvents RibbonButtonwebsite As C1.Win.Ribbon.RibbonButton
   Private WithEvents RibbonLabelNewVersion As C1.Win.Ribbon.RibbonLabel
   Private WithEvents RibbonLabelStatType As C1.Win.Ribbon.RibbonLabel
   Private WithEvents RibbonSeparator6 As C1.Win.Ribbon.RibbonSeparator
   Private WithEvents RibbonLabelStatVrijeRuimte As C1.Win.Ribbon.RibbonLabel
   Private WithEvents RibbonSeparator7 As C1.Win.Ribbon.RibbonSeparator
   Private WithEvents RibbonLabelStatInfo As C1.Win.Ribbon.RibbonLabel
   Private WithEvents RibbonLabelTestVersion2 As C1.Win.Ribbon.RibbonLabel
   Private WithEvents RBT_BewaarInUse As C1.Win.Ribbon.RibbonToggleButton

   ''' <summary>
   ''' Both the getter and the setter log at debug level. m_Status is the backing field, and only
   ''' the setter updates the picture, so writing m_Status directly leaves the image out of step.
   ''' </summary>
   Private Property Status() As RecLightStatus
      Get
         logger.Debug("RecLightStatus Get" & CStr(m_Status))
         Return m_Status
      End Get
      Set(ByVal Value As RecLightStatus)
         ' Assigning the current value again returns at once, so the image is not reloaded and no
         ' duplicate log line is written.
         If m_Status = Value Then Exit Property

         m_Status = Value
         logger.Debug("RecLightStatus Set" & CStr(m_Status))
         ' Red shows the recording image and yellow the waiting image. Green and any other value
         ' fall back to the off image, so an unknown status displays as not recording.
         Select Case m_Status
            Case RecLightStatus.statusRed
               PB_RecLight.Image = My.Resources.RecordOn
            Case RecLightStatus.statusYellow
               PB_RecLight.Image = My.Resources.RecordWait
            Case RecLightStatus.statusGreen
               PB_RecLight.Image = My.Resources.RecordOff
            Case Else
               PB_RecLight.Image = My.Resources.RecordOff

         End Select

      End Set
   End Property

   ''' <summary>
   ''' referentie naar parent form, om evt metéén op te kunnen sluiten...
   ''' </summary>
   Public Property Frm_splash() As Zalraren_Splash
      Get
         ' This returns _frm_splash as stored, with no check for Nothing, so callers must test the
         ' reference before using it.
         Return _frm_splash
      End Get
      Set(ByVal value As Zalraren_Splash)
         _frm_splash = value
      End Set
   End Property

   Private Sub Frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

      ' While flgRecord is true the close is cancelled, so a running recording is not cut off by
      ' closing the window.
      If Settings2.flgRecord Then
         e.Cancel = True
      End If


      ' Settings are saved on every close attempt, including attempts that were cancelled above.
      My.Settings.Save()

      logger.Info("frm_Main_Load() - Stop")

   End Sub

End Class

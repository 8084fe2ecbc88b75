Imports log4net,log4net.Config
Imports AudioSoundRecorder
Imports AudioSoundRecorder.Utils
Imports System.Threading
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Main
    Inherits C1.Win.Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RibbonGroup2 As C1.Win.Ribbon.RibbonGroup
    Friend WithEvents RibbonButtonUpdate2 As C1.Win.Ribbon.RibbonButton

    ' Hou event bij
    Public Event RecordingDurationAfterSwitch64 As AudioSoundRecorder.AudioSoundRecorder.RecordingDurationAfterSwitch64EventHandler
    ''' <summary>
    ''' In Visual Basic, RaiseEvent on an event with no subscribers does nothing, so raising this
    ''' before anyone has attached is harmless.
    ''' </summary>
    Public Event StatusChanged As StatusChangedEventHandler

    ' Hou current Input device en channel bij

    ''' <summary>
    ''' An IntPtr is not tracked by the garbage collector, so this handle stays usable only as long
    ''' as the window it names exists; if that window is destroyed or recreated, the stored value
    ''' goes stale.
    ''' </summary>
    Private m_hWndVuMeterLeft As IntPtr ' handle to the left VU meter
    Private m_hWndVuMeterRight As IntPtr ' handle to the right VU meter

    ' Code om een logfile bij te houden

    Public Shared logger As ILog

    ' Code voor een start-scherm

End Class

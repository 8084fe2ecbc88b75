' Holds the main form's start state (status, input device and channel indices at zero, a
' Zalraren_Splash made with the form) and disposes its designer components.
Partial Public Class Frm_Main
    Inherits C1.Win.Ribbon.C1RibbonForm

    'Required by the Windows Form Designer

    Private m_Status As RecLightStatus = RecLightStatus.statusGreen

    Public m_nCurrInputDevice As Integer = 0
    Public m_nCurrInputChannel As Integer = 0

    Private fRecordType As String = String.Empty

    Private _frm_splash As Zalraren_Splash = New Zalraren_Splash()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still disposed if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' Builds and runs a weekly schedule grid of checkboxes, seven day rows by 24 hour columns, and
' stores each box's state per day and hour in Settings2 and My.Settings. The designer supplies the
' hour-0 column (chk_Ma0 to chk_Zo0 and lbl_Uur0), and the Load handler creates hours 1 to 23 next
' to it. Only after that does Planning_Vullen copy the stored values into the boxes.
' Update_Settings reads the boxes back and saves them; Apply and OK both call it. The control
' names, a day prefix plus the hour, are the only link between the grid and the stored data.
Option Strict On
Option Explicit On
Imports log4net

Public Class Frm_Settings
    ''' <summary>
    ''' Shared logger assigned in the Load handler, so the form must have loaded before any other
    ''' method logs through it.
    ''' </summary>
    Public Shared logger As ILog

    Private Sub Frm_Settings_Load(ByVal sender As Object,
                                  ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            logger = LogManager.GetLogger("TelveNor")
            Dim Uur As Integer = 0
            Dim Dag As Integer = 0
            Dim lblUur As Label
            Dim chkUur As CheckBox
            ' Starts at hour 1 because the hour-0 label and boxes already exist from the designer.
            For Uur = 1 To 23
                lblUur = New Label
                With lblUur
                    ' Width 21 inside a 24 px column step leaves a small gap between neighbouring
                    ' hour labels.
                    .Size = New System.Drawing.Size(21, lbl_Uur0.Height)
                    ' The columns are 24 px apart from the designer's hour-0 column, so hour 5 has
                    ' its boxes 120 px right of chk_Ma0 and its label 1 px left of them.
                    .Location = New System.Drawing.Point(chk_Ma0.Left - 1 + 24 * Uur, lbl_Uur0.Top)

                    .Name = "lbl_Uur_" & Uur
                    ' "##" prints no leading zero, so hour 5 shows as "5" and hour 12 as "12".
                    .Text = Uur.ToString("##")
                    .BackColor = Color.DarkSlateGray
                    .ForeColor = Color.White
                    .Font = lbl_Uur0.Font
                End With
                For Dag = 0 To 6
                    chkUur = New CheckBox
                    With chkUur
                        .Size = New System.Drawing.Size(24, 24)
                        ' The row order Ma to Zo must match the designer's hour-0 rows. These
                        ' names are the keys that SetCheck and GetCheck look up.
                        Select Case Dag
                            Case 0
                                .Name = "chk_Ma" & Uur
                            Case 1
                                .Name = "chk_Di" & Uur
                            Case 2
                                .Name = "chk_Wo" & Uur
                            Case 3
                                .Name = "chk_Do" & Uur
                            Case 4
                                .Name = "chk_Vr" & Uur
                            Case 5
                                .Name = "chk_Za" & Uur
                            Case 6
                                .Name = "chk_Zo" & Uur
                        End Select
                        ' Each row takes its y from the hour-0 box of the same day.
                        .Location = New System.Drawing.Point(chk_Ma0.Left + 24 * Uur, Me.Controls(.Name.Substring(0, 6) & "0").Top)
                    End With
                    ' The row lookup cuts the name to its six-character prefix and appends 0, so
                    ' chk_Wo7 finds chk_Wo0. That is why .Name is set before .Location. If the
                    ' designer box is absent, the lookup yields Nothing, and the exception ends
                    ' the whole build through the Catch below.
                    Me.Controls.Add(chkUur)
                Next
                ' The label is added after its column's seven boxes, giving 7 x 23 = 161 created
                ' boxes plus the 7 designer boxes, 168 in all.
                Me.Controls.Add(lblUur)
            Next
            ' The values load only once every box exists, because SetCheck silently skips names it
            ' cannot find.
            Me.Planning_Vullen()

        Catch ex As Exception
            ' A failure here leaves the grid partly built, and Planning_Vullen is not reached.
            logger.Error("frm_Settings-load() " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Scans only the form's top-level controls and sets the first whose name matches. An unknown
    ''' name changes nothing. A matching control that is not a CheckBox makes DirectCast throw.
    ''' waarde maps onto CheckState: 0 unchecked, 1 checked, 2 indeterminate.
    ''' </summary>
    Private Sub SetCheck(ByVal Naam As String,
                         ByVal waarde As Integer)
        Dim chkBox As CheckBox
        For Each con As Control In Me.Controls
            If con.Name = Naam Then
                chkBox = DirectCast(con, CheckBox)
                chkBox.CheckState = CType(waarde, CheckState)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' A missing name returns 0, the same as Unchecked, so a lost box reads as unchecked rather
    ''' than failing.
    ''' </summary>
    Private Function GetCheck(ByVal Naam As String) As Integer
        Dim chkBox As CheckBox
        For Each con As Control In Me.Controls
            If con.Name = Naam Then
                chkBox = DirectCast(con, CheckBox)
                Return CInt(chkBox.CheckState)
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Each Settings2 day is indexed by hour 0 to 23 and holds strings such as "1". CInt turns
    ''' these into the CheckState number.
    ''' </summary>
    Private Sub Planning_Vullen()
        Dim Uur As Integer
        Dim Dag As Integer
        Dim Waarde As String
        Try
            For Dag = 0 To 6
                Select Case Dag
                    Case 0
                        For Uur = 0 To 23
                            Waarde = Settings2.N_Maandag(Uur)
                            ' A value CInt cannot convert throws, and the Catch then stops filling
                            ' all later hours and days.
                            SetCheck("chk_Ma" & Uur, CInt(Waarde))
                        Next
                    Case 1
                        For Uur = 0 To 23
                            Waarde = Settings2.N_Dinsdag(Uur)
                            SetCheck("chk_Di" & Uur, CInt(Waarde))
                        Next
                    Case 2
                        For Uur = 0 To 23
                            Waarde = Settings2.N_Woensdag(Uur)
                            SetCheck("chk_Wo" & Uur, CInt(Waarde))
                        Next
                    Case 3
                        For Uur = 0 To 23
                            Waarde = Settings2.N_Donderdag(Uur)
                            SetCheck("chk_Do" & Uur, CInt(Waarde))
                        Next
                    Case 4
                        For Uur = 0 To 23
                            Waarde = Settings2.N_Vrijdag(Uur)
                            SetCheck("chk_Vr" & Uur, CInt(Waarde))
                        Next
                    Case 5
                        For Uur = 0 To 23
                            Waarde = Settings2.N_Zaterdag(Uur)
                            SetCheck("chk_Za" & Uur, CInt(Waarde))
                        Next
                    Case 6
                        For Uur = 0 To 23
                            Waarde = Settings2.N_Zondag(Uur)
                            SetCheck("chk_Zo" & Uur, CInt(Waarde))
                        Next

                End Select
            Next

        Catch ex As Exception
            logger.Error("frm_Settings-Planning Vullen " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Public, so it can be called from outside the form as well as by Apply and OK.
    ''' </summary>
    Public Sub Update_Settings()
        Dim Uur As Integer
        Dim Dag As Integer
        Try
            Try
                For Dag = 0 To 6
                    Select Case Dag
                        Case 0
                            For Uur = 0 To 23
                                ' Stores the state as text ("0", "1" or "2"), the same form that
                                ' Planning_Vullen reads back with CInt.
                                Settings2.N_Maandag(Uur) = Me.GetCheck("chk_Ma" & Uur).ToString
                            Next
                        Case 1
                            For Uur = 0 To 23
                                Settings2.N_Dinsdag(Uur) = Me.GetCheck("chk_Di" & Uur).ToString
                            Next
                        Case 2
                            For Uur = 0 To 23
                                Settings2.N_Woensdag(Uur) = Me.GetCheck("chk_Wo" & Uur).ToString
                            Next
                        Case 3
                            For Uur = 0 To 23
                                Settings2.N_Donderdag(Uur) = Me.GetCheck("chk_Do" & Uur).ToString
                            Next
                        Case 4
                            For Uur = 0 To 23
                                Settings2.N_Vrijdag(Uur) = Me.GetCheck("chk_Vr" & Uur).ToString
                            Next
                        Case 5
                            For Uur = 0 To 23
                                Settings2.N_Zaterdag(Uur) = Me.GetCheck("chk_Za" & Uur).ToString
                            Next
                        Case 6
                            For Uur = 0 To 23
                                Settings2.N_Zondag(Uur) = Me.GetCheck("chk_Zo" & Uur).ToString
                            Next
                    End Select
                Next

            Catch
                ' If reading any box fails, all seven days are reset to the saved My.Settings
                ' values. Partly copied edits are discarded, and the save below still runs.
                Settings2.N_Zondag = My.Settings.Zondag
                Settings2.N_Maandag = My.Settings.Maandag
                Settings2.N_Dinsdag = My.Settings.Dinsdag
                Settings2.N_Woensdag = My.Settings.Woensdag
                Settings2.N_Donderdag = My.Settings.Donderdag
                Settings2.N_Vrijdag = My.Settings.Vrijdag
                Settings2.N_Zaterdag = My.Settings.Zaterdag
            End Try
            ' Writes the seven day values back into the application settings before saving.
            My.Settings.Zondag = Settings2.N_Zondag
            My.Settings.Maandag = Settings2.N_Maandag
            My.Settings.Dinsdag = Settings2.N_Dinsdag
            My.Settings.Woensdag = Settings2.N_Woensdag
            My.Settings.Donderdag = Settings2.N_Donderdag
            My.Settings.Vrijdag = Settings2.N_Vrijdag
            My.Settings.Zaterdag = Settings2.N_Zaterdag
            ' Persists the settings; Reload then re-reads them from the saved store.
            My.Settings.Save()

            My.Settings.Reload()

        Catch ex As Exception
            ' Errors from the save or reload end up here. Errors from reading the boxes are
            ' handled by the inner Catch instead.
            logger.Error("frm_Settings-Update_Settings() " & ex.Message)
        End Try
    End Sub

    Private Sub CmdApply_Click(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles cmdApply.Click
        ' Apply only saves, leaving the grid as it is.
        Update_Settings()
    End Sub
    Private Sub CmdOK_Click(ByVal sender As System.Object,
                            ByVal e As System.EventArgs) Handles cmdOK.Click
        ' This handler only calls the same save as Apply.
        Update_Settings()
    End Sub
    ''' <summary>
    ''' Sets every box in all seven rows and 24 columns to the same state, logging the value at
    ''' Debug level first.
    ''' </summary>
    Private Sub CheckDagen(ByVal Waarde As Integer)
        Dim Uur As Integer
        Dim Dag As Integer
        logger.Debug("frm_Settings-CheckDagen Waarde=" & CStr(Waarde))
        Try
            For Dag = 0 To 6
                Select Case Dag
                    Case 0
                        For Uur = 0 To 23
                            ' Uses the same name scheme as the builder, so each day prefix with
                            ' hours 0 to 23 reaches every grid box.
                            SetCheck("chk_Ma" & Uur, Waarde)
                        Next
                    Case 1
                        For Uur = 0 To 23
                            SetCheck("chk_Di" & Uur, Waarde)
                        Next
                    Case 2
                        For Uur = 0 To 23
                            SetCheck("chk_Wo" & Uur, Waarde)
                        Next
                    Case 3
                        For Uur = 0 To 23
                            SetCheck("chk_Do" & Uur, Waarde)
                        Next
                    Case 4
                        For Uur = 0 To 23
                            SetCheck("chk_Vr" & Uur, Waarde)
                        Next
                    Case 5
                        For Uur = 0 To 23
                            SetCheck("chk_Za" & Uur, Waarde)
                        Next
                    Case 6
                        For Uur = 0 To 23
                            SetCheck("chk_Zo" & Uur, Waarde)
                        Next
                End Select
            Next

        Catch ex As Exception
            ' A failed SetCheck leaves the remaining boxes at their old state.
            logger.Error("frm_Settings-CheckDagen " & ex.Message)
        End Try
    End Sub

    Private Sub But_CheckAll_Click(ByVal sender As System.Object,
                                   ByVal e As System.EventArgs) Handles but_CheckAll.Click
        ' The enum widens to its integer value, 1 for Checked, which SetCheck casts back to a
        ' CheckState.
        CheckDagen(CheckState.Checked)
    End Sub
    Private Sub But_UncheckAll_Click(ByVal sender As System.Object,
                                     ByVal e As System.EventArgs) Handles but_UncheckAll.Click
        ' Unchecked passes 0, clearing every box in the grid.
        CheckDagen(CheckState.Unchecked)
    End Sub
End Class

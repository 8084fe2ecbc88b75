''' <summary>
''' Lets the user view and replace a license code kept in shared variables (Licentie_Code,
''' Licentie_Evaluatie, Licentie_Datum, OmroepNaam). Load fills the fields from them, Edit unlocks
''' the entry frame, and Cancel restores the stored code. Update decrypts the typed code and derives
''' the evaluation flag and date. Close saves the code and name to My.Settings. Each handler toggles
''' the buttons, so only edit mode or view mode is active.
''' </summary>
Friend Class Frm_Licentie
	Inherits C1.Win.Ribbon.C1RibbonForm
	Dim Old_Licentie As String

	Private Sub CmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmdcancel.Click
		' Discards typed text by reloading the last accepted code.
		Txt_Licentie.Text = Licentie_Code
		Fr_Licentie.Enabled = False
		Cmd_SerieUpdate.Enabled = False
		Cmd_Edit.Enabled = True
		Cmdcancel.Enabled = False
		CmdClose.Enabled = True
	End Sub

	Private Sub CmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClose.Click
		My.Settings.LicentieCode = Licentie_Code
		My.Settings.OmroepNaam = OmroepNaam
		My.Settings.Save()
		Me.DialogResult = System.Windows.Forms.DialogResult.Yes
	End Sub

	Private Sub Frm_Licentie_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If Licentie_Evaluatie Then
			Chk_evaluatie.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			Chk_evaluatie.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		Txt_Datum.Text = Format(Licentie_Datum, "medium date")
		Txt_Licentie.Text = Licentie_Code
		Txt_omroep.Text = OmroepNaam
		Cmd_Edit.Enabled = True
		' A blank code opens the form directly in edit mode.
		If Trim(Licentie_Code) = String.Empty Then
			Cmd_Edit_Click(Cmd_Edit, New System.EventArgs())
		End If
	End Sub

	Private Sub Cmd_Edit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Edit.Click
		Old_Licentie = Licentie_Code
		Fr_Licentie.Enabled = True
		Cmd_SerieUpdate.Enabled = True
		Cmd_Edit.Enabled = False
		Cmdcancel.Enabled = True
		CmdClose.Enabled = False
	End Sub

	Private Sub Cmd_SerieUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_SerieUpdate.Click
		Dim DecryptData As String
		Try
			DecryptData = Decryption(Txt_Licentie.Text)

			Temp_Licentie = DecryptData

			' IndexOf > 0 ignores a "True" at position 0.
			Licentie_Evaluatie = Temp_Licentie.IndexOf("True") > 0

			' Rearranges fixed positions, e.g. "xx05x03x2024" gives "2024, 03, 05" for CDate; text
			' under 12 characters throws.
			DecryptData = Temp_Licentie.Substring(8, 4) & ", " & Temp_Licentie.Substring(5, 2) & ", " & Temp_Licentie.Substring(2, 2)
			Licentie_Datum = CDate(DecryptData)
			OmroepNaam = Txt_omroep.Text
			If Licentie_Evaluatie Then
				Chk_evaluatie.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				Chk_evaluatie.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			Txt_Datum.Text = Licentie_Datum.ToShortDateString()
			Fr_Licentie.Enabled = False
			Cmd_SerieUpdate.Enabled = False
			Cmd_Edit.Enabled = True
			Cmdcancel.Enabled = False
			CmdClose.Enabled = True
			' Set last, so the code only changes after decryption and date parsing succeed.
			Licentie_Code = Txt_Licentie.Text
		Catch
			MsgBox("U heeft een verkeerd Licentie nummer ingetoetst", MsgBoxStyle.Critical)
			If Fr_Licentie.Enabled = True Then Txt_Licentie.Focus()
		End Try
	End Sub
End Class

' Lists the unlocked rows of the Users table as tiles and lets the operator view, add, edit,
' delete and save user records with their access settings. UpdateUsersGrid rebuilds the tiles and
' passes the tile to select to UpdateUsersSelection, which loads that row into the bound controls
' and the access radio groups. SetUsersState switches between browsing and edit mode, and the Add,
' Edit, Save and Cancel buttons move the form between the two. Save validates the entries, hashes
' a changed password with BCrypt, writes the row and rebuilds the grid with the saved ID selected.
' MadeChanges becomes the dialog result when the form closes.
Option Explicit On
Option Infer Off

Imports System.Collections.ObjectModel

Imports Newtonsoft.Json

Imports BCrypt

Public Class fUsers

	''' <summary>
	''' Shown in place of the stored password, so Save can tell an untouched password from a new one
	''' by comparing the text with this value.
	''' </summary>
	Private Const PasswordPlaceholder As String = "**************" '14 stars

	''' <summary>
	''' Holds a numeric ID, with 0 meaning no selection; it is used in the "ID=" filters for delete,
	''' the uniqueness check and save.
	''' </summary>
	Private SelUserID As String
	Private SelUserTile As PPControls.UserTile
	''' <summary>
	''' Only the value "F" unlocks add, delete, the class list, the access groups and an unmasked
	''' password box.
	''' </summary>
	Private UserAccess As String
	Private Working As Boolean 'set to avoid triggering select event when updating data due to form load
	Private EditMode As Boolean
	Private MadeChanges As Boolean 'for return code

	Private Sub fUsers_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		mGlobal.Loading = True

		mTranslate.DoTranslation(Me)

		mGlobal.Loading = False

		UserAccess = UA.Users

		If Not UserAccess = "F" Then txtPassword.PasswordChar = "*"c Else txtPassword.PasswordChar = Nothing

		butUserAdd.Visible = UserAccess = "F"
		butUserDelete.Visible = UserAccess = "F"

		'users
		UpdateUsersGrid()

	End Sub

	Private Sub fUsers_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
		MyBase.Dispose()
	End Sub

	Private Sub fUsers_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		' Any successful save or delete returns OK to the caller, even if later actions were
		' cancelled.
		If MadeChanges Then
			Me.DialogResult = DialogResult.OK
		Else
			Me.DialogResult = DialogResult.Cancel
		End If
	End Sub

#Region "User Management"

	Private Sub UpdateUsersGrid(Optional lSelID As Long = 0)

		' A failing statement is skipped and the next one runs, so a row with a bad colour or null
		' field still gets a tile that is partly filled in.
		On Error Resume Next

		Dim dtUsers As DataTable
		Dim dtRow As DataRow
		Dim oTile As PPControls.UserTile

		dtUsers = DBM.OpenTable("*", "Users", "IsLocked=0", "Username")

		' Cleared before the tiles are disposed so that UpdateUsersSelection never tries to
		' deselect a disposed tile.
		SelUserTile = Nothing
		' Disposing a child removes it from the panel, so Count drops and the loop ends.
		Do While panUsers.Controls.Count > 0
			panUsers.Controls(0).Dispose()
		Loop
		panUsers.Controls.Clear()

		With dtUsers
			For Each dtRow In .Rows
				oTile = New PPControls.UserTile
				With oTile
					.ID = dtRow("ID")
					' Falls back to the username when the full name is empty.
					.Line1.Text = IIf(Not dtRow("FullName") = "", dtRow("FullName"), dtRow("Username"))
					.Line2.Text = UT(dtRow("UserType"))
					.Initials = dtRow("Initials")
					.InitialsColour = ColorTranslator.FromHtml(dtRow("Color"))
					.Padding = New Padding(0, 0, 0, 3)
					.Height += 3
					.Dock = DockStyle.Top
					AddHandler .Click, AddressOf UserTile_Click
					AddHandler .DoubleClick, AddressOf UserTile_DoubleClick
					AddHandler .KeyDown, AddressOf UserTile_KeyDown
					AddHandler .GotFocus, AddressOf UserTile_GotFocus
					panUsers.Controls.Add(oTile)
					' Docked-top controls brought to the front stack below the earlier ones, so
					' the tiles read top to bottom in Username order.
					.BringToFront()
				End With
			Next
		End With

		' Edit and delete are enabled here from the old SelUserID; UpdateUsersSelection then
		' recomputes them.
		SetUsersState(False)

		Dim myUser As PPControls.UserTile = Nothing
		For Each userControl As Control In panUsers.Controls
			' Assumes that every child of panUsers is a UserTile.
			If DirectCast(userControl, PPControls.UserTile).ID = lSelID Then
				myUser = DirectCast(userControl, PPControls.UserTile)
				panUsers.ScrollControlIntoView(myUser)
			End If
		Next

		' If no tile matches lSelID, Nothing is passed, which clears the selection and disables
		' edit and delete.
		UpdateUsersSelection(myUser)

	End Sub

	Private Sub UpdateUsersSelection(ByRef oTile As PPControls.UserTile)

		If Not Loading Then

			Dim bEnabled As Boolean

			SelUserID = 0

			If SelUserTile IsNot Nothing Then
				SelUserTile.Selected = False
			End If
			SelUserTile = oTile
			If oTile IsNot Nothing Then
				SelUserID = oTile.ID
				SelUserTile.Selected = True
			End If

			bEnabled = SelUserID > 0
			butUserEdit.Enabled = bEnabled
			butUserDelete.Enabled = bEnabled

			If Not bEnabled Then
				picColor.BackColor = Color.White
				Exit Sub
			End If

			Dim dict As New Dictionary(Of String, String)

			Dim dtUsers As Object = DBM.OpenTable("*", "Users", "ID=" & SelUserID, "")
			dict = DictionaryFromRSRow(dtUsers, 0, Nothing)
			' The stored hash is replaced so that it never appears in the password box.
			dict("Password") = PasswordPlaceholder

			' Stops lstClass_SelectedIndexChanged from overwriting the loaded access values with
			' the class presets.
			Working = True

			LoadFormData(Me, dict, "Users")

			picColor.BackColor = ColorTranslator.FromHtml(dict("Color"))

			For Each ctrl As Control In tblAccess.Controls
				' The Tag of each radio group names the Users column that holds its value.
				If TypeOf ctrl Is TableLayoutPanel And Not ctrl.Tag = "" Then
					SelectRadioOption(ctrl, dict.Item(ctrl.Tag))
				End If
			Next

			Working = False

			' Only an "O" user may edit or delete an "O" account; for example, a logged-in "M"
			' user who selects an "O" user gets both buttons disabled.
			butUserEdit.Enabled = UserType = "O" Or Not dict.Item("UserType") = "O"
			butUserDelete.Enabled = UserType = "O" Or Not dict.Item("UserType") = "O"

		End If

	End Sub

	Private Sub ClearFields(Optional bNewMode As Boolean = False)

		Dim col As New Collection

		On Error Resume Next

		Dim item As Object

		HandleControls(Me, col)

		For Each item In col
			If TypeOf item Is TextBox Then
				item.Text = ""
			ElseIf TypeOf item Is ComboBox Then
				item.SelectedIndex = -1
			End If
		Next

		' Gray marks a new record, and white means no record is shown.
		picColor.BackColor = IIf(bNewMode, Color.Gray, Color.White)

	End Sub

	Private Sub SetUsersState(bEditMode As Boolean)

		Dim col As New Collection

		EditMode = bEditMode

		panUsers.Enabled = Not EditMode

		'buttons
		butUserAdd.Enabled = Not EditMode
		butUserEdit.Enabled = Not EditMode
		butUserDelete.Enabled = Not EditMode
		butUserSave.Visible = EditMode
		butUserCancel.Visible = EditMode

		HandleControls(Me, col)

		For Each item As Object In col
			item.Enabled = EditMode
		Next

		picColor.Enabled = EditMode

		If EditMode Then
			' Editing the Users access group is limited to "O" users.
			lstClass.Enabled = UserAccess = "F"
			tblUsers.Enabled = UserType = "O"
			tblAccess.Enabled = UserAccess = "F"
		Else
			butUserEdit.Enabled = SelUserID > 0
			butUserDelete.Enabled = SelUserID > 0
		End If

		' With no tiles at all, the detail fields are emptied.
		If panUsers.Controls.Count = 0 Then ClearFields()

	End Sub

	Private Sub UserTile_Click(sender As Object, e As EventArgs)
		UpdateUsersSelection(sender)
	End Sub

	Private Sub UserTile_DoubleClick(sender As Object, e As EventArgs)
		' Double-click and Enter act only when the button is usable, so they carry the same access
		' rules.
		If butUserEdit.Enabled And butUserEdit.Visible Then
			butUserEdit_Click(sender, e)
		End If
	End Sub

	Private Sub UserTile_KeyDown(sender As Object, e As KeyEventArgs)
		If e.KeyCode = Keys.Delete Then
			If butUserDelete.Enabled And butUserDelete.Visible Then butUserDelete_Click(sender, e)
		ElseIf e.KeyCode = Keys.Enter Then
			If butUserEdit.Enabled And butUserEdit.Visible Then butUserEdit_Click(sender, e)
		End If
	End Sub

	Private Sub UserTile_GotFocus(sender As Object, e As EventArgs)
		' A tile reached by keyboard focus is selected just as it is by a click.
		UserTile_Click(sender, e)
	End Sub

	Private Sub butUserAdd_Click(sender As Object, e As EventArgs) Handles butUserAdd.Click
		SetUsersState(True)
		' Reset so that Save's filters no longer refer to the previously selected user.
		SelUserID = 0
		ClearFields(True)
		lstClass.Select()

	End Sub

	Private Sub butUserEdit_Click(sender As Object, e As EventArgs) Handles butUserEdit.Click
		SetUsersState(True)
		lstClass.Select()
	End Sub

	Private Sub butUserDelete_Click(sender As Object, e As EventArgs) Handles butUserDelete.Click
		'this deletes and updates
		If DBM.DeleteRSRow("Users", "ID=" & SelUserID, True, False) Then
			UpdateUsersGrid()
			MadeChanges = True
		End If
	End Sub

	Private Sub butUserSave_Click(sender As Object, e As EventArgs) Handles butUserSave.Click

		Dim lNewID As Long
		Dim dict As Dictionary(Of String, String)

		' The checks run in order and the first failure stops the save; the password is validated
		' only when it differs from the placeholder.
		If ValidEntry(lstClass, Translate("User Type"), False, False, 0D, -1D, True) Then
			If ValidEntry(txtUsername, Translate("Username"), False, False, 0D, -1D, True) Then
				If Not txtPassword.Text = PasswordPlaceholder Then
					If Not ValidEntry(txtPassword, Translate("Password"), False, False, 0D, -1D, True) Then Exit Sub
				End If
				If ValidEntry(txtFullName, Translate("FullName"), False, False, 0D, -1D, True) Then
					If ValidEntry(txtInitials, Translate("Initials"), False, False, 0D, -1D, True) Then
						' The current row, ID=SelUserID, is excluded so that a user can keep their
						' own username.
						If UniqueEntry(txtUsername, Translate("Username"), "Users", "ID=" & SelUserID, True) Then
							' The comparison is case-insensitive, so "Root" is rejected too.
							If txtUsername.Text.ToLower = "root" Or txtUsername.Text.ToLower = "support" Then
								Msg(Translate("That username is reserved! Please choose another."), Translate("Invalid Username"), MsgIcon.Exclamation, "Ok", 0, True, Nothing, Nothing)
								Exit Sub
							End If
							dict = New Dictionary(Of String, String)
							DictionaryFromControls(panData, dict, "Users", True, True)
							If txtPassword.Text = PasswordPlaceholder Then
								' Removing the key leaves the stored hash unchanged.
								dict.Remove("Password")
							Else
								dict("Password") = BCryptHash(dict.Item("Password"))
							End If
							dict("Color") = ColorTranslator.ToHtml(picColor.BackColor)
              'Deal with access results
              For Each ctrl As Control In tblAccess.Controls
                If Not ctrl.tag = "" Then
                  ' The selected radio value of each tagged group is written to the column named
                  ' by its Tag.
                  dict(ctrl.tag) = GetRadioOptionValue(ctrl)
                End If
              Next
              lNewID = DBM.UpdateRSRow("ID=" & SelUserID, "Users", dict, False, True)
							' A positive return is the saved row's ID, which reselects that user
							' after the rebuild.
							If lNewID > 0 Then
								UpdateUsersGrid(lNewID)
								MadeChanges = True
							End If
						End If
					End If
				End If
			End If
		End If

	End Sub

	Private Sub butUserCancel_Click(sender As Object, e As EventArgs) Handles butUserCancel.Click
		SetUsersState(False)
		' Reloads the stored values of the tile that is still selected, discarding the edits.
		UpdateUsersSelection(SelUserTile)
	End Sub

	Private Sub picColor_Click(sender As Object, e As EventArgs) Handles picColor.Click

		ColorDialog.Color = picColor.BackColor
		If ColorDialog.ShowDialog() = DialogResult.OK Then
			picColor.BackColor = ColorDialog.Color
		End If

	End Sub

	Private Sub lstClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstClass.SelectedIndexChanged

		If Not Working Then

			' The first letter of the class text is taken as the class code.
			Dim aOption As String = Mid(lstClass.Text, 1, 1)

			' A non-"O" user cannot assign the "O" class, so the choice is cleared.
			If EditMode And aOption = "O" And Not UserType = "O" Then
        lstClass.SelectedIndex = -1
				Exit Sub
      End If

			' Every group is reset to "N" first, and the preset then overrides some of them; "U",
			' for example, leaves loan cars "R", messaging "L", planning "R" and the rest "N".
			For Each ctrl As Object In tblAccess.Controls
				If Not ctrl.tag = "" Then SelectRadioOption(ctrl, "N")
			Next

			Select Case aOption
				Case "O"
					For Each ctrl As Object In tblAccess.Controls
						If Not ctrl.tag = "" Then SelectRadioOption(ctrl, "F")
					Next
				Case "M"
					'Full access to all but Users
					For Each ctrl As Object In tblAccess.Controls
						If Not ctrl.tag = "" Then SelectRadioOption(ctrl, "F")
					Next
					SelectRadioOption(tblUsers, "L")
				Case "F"
					SelectRadioOption(tblForms, "L")
					SelectRadioOption(tblJobs, "R")
					SelectRadioOption(tblMessaging, "L")
					SelectRadioOption(tblPlanning, "L")
					SelectRadioOption(tblSync, "F")
				Case "U"
					SelectRadioOption(tblLoanCars, "R")
					SelectRadioOption(tblMessaging, "L")
					SelectRadioOption(tblPlanning, "R")
			End Select

		End If

	End Sub

#End Region

End Class

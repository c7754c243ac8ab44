''' <summary>
''' Lets the user add result fields and then rename, activate, deactivate and reorder existing ones
''' in two grids. One grid holds fields tracked for us and the other fields tracked for them. Load
''' creates the helpers and builds both grids, and changing tabs fills them from clsResultFields.
''' Add and Update write back through a fresh clsResultFields per field, and both set a flag the
''' caller reads through FieldsUpdated after the form closes. The shared field instance is replaced
''' on every add and per row on update, so later tab changes query through whichever instance was
''' created last.
''' </summary>
Public Class frmAddResultField

	Private util As clsUtilityLib
	Private field As clsResultFields
	Private notify As clsNotify
	
	''' <summary>
	''' Set to True only after an add or a full update finishes without throwing; a cancelled or
	''' failed action leaves it unchanged.
	''' </summary>
	Private bFieldsUpdated As Boolean = False

	Private Sub frmAddResultField_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		
		Try
			' These helpers must exist before any tab change or button click, because every
			' handler uses them without a check.
			util = New clsUtilityLib()
			field = New clsResultFields()
			notify = New clsNotify()
		
			SetupDataGridView(dgvOurResultFields, "dgvOurResultFields")
			SetupDataGridView(dgvTheirResultFields, "dgvTheirResultFields")
		
		Catch ex As Exception
		Dim Errs As New clsErrorHandler()
			notify.ErrorNotification("Could not load form.", Errs.InsertError("frmAddResultField.frmAddResultField_Load->" & ex.Message),"Program Error")
		End Try
		
	End Sub
	
		''' <summary>
		''' Both grids share this layout, and the column names given here are the keys that
		''' FillResultFieldDataGrid and UpdateFields look up by string, so renaming one breaks both.
		''' </summary>
		Private Sub SetupDataGridView(ByRef dgvResultFields As DataGridView, ByVal sGridName As String)
		Try
		With dgvResultFields

		.ColumnHeadersDefaultCellStyle.BackColor = Color.Navy
		.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
		.ColumnHeadersDefaultCellStyle.Font = New Font(dgvResultFields.Font, FontStyle.Bold)
		.EditMode = DataGridViewEditMode.EditOnEnter
		.Name = sGridName
		.Location = New Point(8, 8)
		.Size = New Size(500, 300)
		.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
		.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
		.CellBorderStyle = DataGridViewCellBorderStyle.Single
		.GridColor = SystemColors.ActiveBorder

		.RowHeadersVisible = False

		' The key is kept in a hidden column so each row can be written back to the right stored
		' field without showing the ID.
		Dim columnId As New DataGridViewTextBoxColumn()
		columnId.HeaderText = "Field_ID"
		columnId.Name = "Field_ID" 'note: column name = column ID because it is impossible to get column ID once it is added to the collection
		columnId.Visible = False
		dgvResultFields.Columns.Add(columnId)

		Dim columnField As New DataGridViewTextBoxColumn()
		columnField.HeaderText = "Field Name"
		columnField.Name = "Field_Name"
		dgvResultFields.Columns.Add(columnField)

		Dim columnIsActive As New DataGridViewCheckBoxColumn()
		columnIsActive.HeaderText = "Active"
		columnIsActive.Name = "Is_Active"
		dgvResultFields.Columns.Add(columnIsActive)

		.SelectionMode = DataGridViewSelectionMode.FullRowSelect
		.MultiSelect = False
		.BackgroundColor = Color.Honeydew
		' Fill docking makes the grid fill its container, so the location and size set above have
		' no visible effect once docked.
		.Dock = DockStyle.Fill
		End With
		Catch ex As Exception
				Throw New Exception("frmAddResultField.SetupDataGridView->" & ex.Message, ex)
		End Try
	End Sub
	
	Private Sub cmdAddNewField_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddNewField.Click
		Try
			'Check for data values
			If txtFieldName.Text.Trim <> "" Then
				'Create new instance of stat field
				'Used to prevent potential ghost values
				'May or may not be necessary
				field = New clsResultFields()
				field.Field_Name = txtFieldName.Text.Trim
				field.Is_Active = True ' Confirms it is always active by default; this value is just added in this class to prevent issues with clsResultFields class
				field.Track_For_Us = rdoTrackForUs.Checked
				' A field is tracked for exactly one side, so the two flags are always opposite,
				' taken from the radio button.
				field.Track_For_Them = Not field.Track_For_Us
				' The sort number is asked for within the chosen side, so new fields on each side
				' are numbered separately.
				field.Sort_Order = field.GetNextSortNumber(field.Track_For_Us)
					
				field.AddResultField()
				
			Else
				notify.WarningNotification("Please enter a field name.", "Missing Data Values")
				Return
			End If
		notify.SuccessNotification("Field Successfully Added!", "Success")
		bFieldsUpdated = True
		Catch ex As Exception
			Dim Errs As New clsErrorHandler()
			notify.ErrorNotification("Could not add stat field.", Errs.InsertError("frmAddResultField.cmdAddNewField_Click->" & ex.Message),"Program Error")
		End Try
	End Sub
	
	''' <summary>
	''' This runs each time the user changes tabs. Both grids are reloaded from the stored
	''' fields, so any unsaved renames, toggles or moves are lost.
	''' </summary>
	Private Sub tabctrlAddOrUpdate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabctrlAddOrUpdate.SelectedIndexChanged
		Try
			'Get fields we track for
			Dim tblOurResultFields As DataTable = field.GetResultFields(True, False)
			FillResultFieldDataGrid(dgvOurResultFields, tblOurResultFields)
			
			'Get fields are opponent tracked for us
			Dim tblTheirResultFields As DataTable = field.GetResultFields(False, False)
			FillResultFieldDataGrid(dgvTheirResultFields, tblTheirResultFields)
			
		Catch ex As Exception
			Dim Errs As New clsErrorHandler()
			notify.ErrorNotification("Could not load page.", Errs.InsertError("frmAddResultField.tabctrlAddOrUpdate_SelectedIndexChanged->" & ex.Message),"Program Error")
		End Try
	End Sub
	
	Private Sub FillResultFieldDataGrid(ByRef dgv As DataGridView, ByRef dtbl As DataTable)
		Try
			Dim i As Integer
			' Clearing first means a repeated tab change does not append duplicate rows. It also makes
			' each newly added row's index equal i.
			dgv.Rows.Clear()
			For i = 0 To dtbl.Rows.Count - 1
				dgv.Rows.Add()
				' Missing values default to 0 for the ID and active flag, so such a row shows as
				' inactive.
				dgv.Rows(i).Cells("Field_ID").Value = util.DsIntField(dtbl, i, "Field_ID", 0)
				dgv.Rows(i).Cells("Field_Name").Value = util.DsStrField(dtbl, i, "Field_Name", False, Nothing)
				' The stored integer is turned into text and mapped through BoolToString before
				' CBool, so the checkbox cell receives a Boolean rather than a number.
				dgv.Rows(i).Cells("Is_Active").Value = CBool(util.BoolToString(CStr(util.DsIntField(dtbl, i, "Is_Active", 0)), "True", "False"))
			Next
			' With EditOnEnter, the cell editor may already be open, and this makes it show the
			' newly loaded value.
			dgv.RefreshEdit()
		Catch ex As Exception
			Throw New Exception("frmAddResultField.FillResultFieldDataGrid->" & ex.Message, ex)
		End Try
	End Sub
	
	Private Sub cmdMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMoveUp.Click
		Try
			' A page on a tab that is not selected is hidden and cannot take focus, so this test
			' picks the grid on the visible tab.
			If pageOurFields.CanFocus Then
				' Moving a row only changes the grid; the new order is saved later by UpdateFields
				' through the row index.
				util.MoveRowUpInDataGridView(dgvOurResultFields)
			Else
				util.MoveRowUpInDataGridView(dgvTheirResultFields)
			End If
		Catch ex As Exception
			Dim Errs As New clsErrorHandler()
			notify.ErrorNotification("Could not move stat field.", Errs.InsertError("frmAddResultField.cmdMoveUp_Click->" & ex.Message),"Program Error")
		End Try
	End Sub

	
	Private Sub cmdMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMoveDown.Click
		Try
			If pageOurFields.CanFocus then
				util.MoveRowDownInDataGridView(dgvOurResultFields)
			Else
				util.MoveRowDownInDataGridView(dgvTheirResultFields)
			End If
		Catch ex As Exception
			Dim Errs As New clsErrorHandler()
			notify.ErrorNotification("Could not move stat field.", Errs.InsertError("frmAddResultField.cmdMoveDown_Click->" & ex.Message),"Program Error")
		End Try

	End Sub
	
	Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
		Try
			' Our grid is saved first, so if it throws, their grid is not saved, the flag stays
			' False, and rows already written stay written.
			UpdateFields(dgvOurResultFields, True)
			UpdateFields(dgvTheirResultFields, False)
			notify.SuccessNotification("Fields successfully updated!", "Success")
			bFieldsUpdated = True
		Catch ex As Exception
			Dim Errs As New clsErrorHandler()
			notify.ErrorNotification("Could not update stat fields.", Errs.InsertError("frmAddResultField.cmdUpdate_Click->" & ex.Message),"Program Error")
		End Try
		
	End Sub
	
	Private Sub UpdateFields(ByRef dgv As DataGridView, ByVal bTrackForUs As Boolean)
		Try
			Dim i As Integer
			For i = 0 to dgv.Rows.Count - 1
				field = New clsResultFields()
				' FormattedValue is the cell's display text, so the ID must format as a whole
				' number for CInt to succeed.
				field.Field_ID = CInt(dgv.Rows(i).Cells("Field_ID").FormattedValue)
				field.Field_Name = CStr(dgv.Rows(i).Cells("Field_Name").FormattedValue)
				' Row position becomes a 1-based sort order, so the third row after any moves is
				' saved with Sort_Order 3.
				field.Sort_Order = i + 1
				field.Is_Active = CBool(dgv.Rows(i).Cells("Is_Active").FormattedValue)
				field.Track_For_Us = bTrackForUs
				' Each field's side is set from the grid it came from, not from stored data, so
				' rows keep the side of the grid they appear in.
				field.Track_For_Them = Not bTrackForUs

				field.UpdateResultField()
			Next
		Catch ex As Exception
			Throw New Exception("frmAddResultField.UpdateFields->" & ex.Message, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Read by the caller after the form closes to decide whether result fields need reloading.
	''' </summary>
	Public ReadOnly Property FieldsUpdated As Boolean
		Get
			FieldsUpdated = bFieldsUpdated
		End Get
	End Property
	
End Class

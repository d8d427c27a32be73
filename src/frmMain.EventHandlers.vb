Imports System.IO


Partial Public Class frmMain
  Inherits Form

#Region "Variables and Objects Declaration"

#Region "Form-level Variable declaration"

#End Region 'Form-level Variable declaration

#Region "Gobal Object Declaration"

  'Global Object declaration

#End Region 'Gobal Object Declaration

#End Region 'Variables Declaration

#Region "Event Handlers procedures"

#Region "Events handlers associated with the Input Data Tab Pages"

  ''' <summary>
  ''' On entry, records whether the text has a dot and where, then saves the text into this box's
  ''' own field. The other decimal boxes below follow the same pattern, each with its own
  ''' strCurrentTxtBoxVal_ field.
  ''' </summary>
  Private Sub txtPrvMinPresMargin_Enter(sender As Object, e As EventArgs) Handles txtPrvMinPresMargin.Enter

    If txtPrvMinPresMargin.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtPrvMinPresMargin.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtPrvMinPresMargin.SelectAll()
    strCurrentTxtBoxVal_hm = txtPrvMinPresMargin.Text

  End Sub


  ''' <summary>
  ''' Setting Text from code also raises TextChanged, so filling this box from code moves the focus
  ''' to it. The same holds for each TextChanged handler below.
  ''' </summary>
  Private Sub txtPrvMinPresMargin_TextChanged(sender As Object, e As EventArgs) Handles txtPrvMinPresMargin.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtPrvMinPresMargin.Focus()

  End Sub


  Private Sub txtPrvMaxInletPres_Enter(sender As Object, e As EventArgs) Handles txtPrvMaxInletPres.Enter

    If txtPrvMaxInletPres.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtPrvMaxInletPres.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtPrvMaxInletPres.SelectAll()
    strCurrentTxtBoxVal_hi = txtPrvMaxInletPres.Text

  End Sub


  Private Sub txtPrvMaxInletPres_TextChanged(sender As Object, e As EventArgs) Handles txtPrvMaxInletPres.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtPrvMaxInletPres.Focus()

  End Sub


  Private Sub txtWatTemp_Enter(sender As Object, e As EventArgs) Handles txtWatTemp.Enter

    If txtWatTemp.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtWatTemp.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtWatTemp.SelectAll()
    strCurrentTxtBoxVal_W = txtWatTemp.Text

  End Sub


  Private Sub txtWatTemp_TextChanged(sender As Object, e As EventArgs) Handles txtWatTemp.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtWatTemp.Focus()

  End Sub


  Private Sub txtLateralLength_Enter(sender As Object, e As EventArgs) Handles txtLateralLength.Enter

    If txtLateralLength.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtLateralLength.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtLateralLength.SelectAll()
    strCurrentTxtBoxVal_Ll = txtLateralLength.Text

  End Sub


  Private Sub txtLateralLength_TextChanged(sender As Object, e As EventArgs) Handles txtLateralLength.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtLateralLength.Focus()

  End Sub


  Private Sub txtLateralDiameter_Enter(sender As Object, e As EventArgs) Handles txtLateralDiameter.Enter

    If txtLateralDiameter.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtLateralDiameter.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtLateralDiameter.SelectAll()
    strCurrentTxtBoxVal_Ld = txtLateralDiameter.Text

  End Sub


  Private Sub txtLateralDiameter_TextChanged(sender As Object, e As EventArgs) Handles txtLateralDiameter.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtLateralDiameter.Focus()

  End Sub


  Private Sub txtSpanLength_Enter(sender As Object, e As EventArgs) Handles txtSpanLength.Enter

    If txtSpanLength.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtSpanLength.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtSpanLength.SelectAll()
    strCurrentTxtBoxVal_Sl = txtSpanLength.Text

  End Sub


  Private Sub txtSpanLength_TextChanged(sender As Object, e As EventArgs) Handles txtSpanLength.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtSpanLength.Focus()

  End Sub


  Private Sub txtSpanAlt_Enter(sender As Object, e As EventArgs) Handles txtSpanAlt.Enter

    If txtSpanAlt.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtSpanAlt.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtSpanAlt.SelectAll()
    strCurrentTxtBoxVal_Sa = txtSpanAlt.Text

  End Sub


  Private Sub txtSpanAlt_TextChanged(sender As Object, e As EventArgs) Handles txtSpanAlt.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtSpanAlt.Focus()

  End Sub


  Private Sub txtSuppTowrHeight_Enter(sender As Object, e As EventArgs) Handles txtSuppTowrHeight.Enter

    If txtSuppTowrHeight.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtSuppTowrHeight.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtSuppTowrHeight.SelectAll()
    strCurrentTxtBoxVal_St = txtSuppTowrHeight.Text

  End Sub


  Private Sub txtSuppTowrHeight_TextChanged(sender As Object, e As EventArgs) Handles txtSuppTowrHeight.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtSuppTowrHeight.Focus()

  End Sub


  Private Sub txtAvDrptubLength_Enter(sender As Object, e As EventArgs) Handles txtAvDrptubLength.Enter

    If txtAvDrptubLength.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtAvDrptubLength.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtAvDrptubLength.SelectAll()
    strCurrentTxtBoxVal_Dl = txtAvDrptubLength.Text

  End Sub


  Private Sub txtAvDrptubLength_TextChanged(sender As Object, e As EventArgs) Handles txtAvDrptubLength.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtAvDrptubLength.Focus()

  End Sub


  Private Sub txtEmitrAbgrClearance_Enter(sender As Object, e As EventArgs) Handles txtEmitrAbgrClearance.Enter

    If txtEmitrAbgrClearance.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLoc = txtEmitrAbgrClearance.Text.IndexOf(".")
      'Set the number of decimal point to a value of 1
      intNumberOfDecPt = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore set the variable value to zero (0).
      'The work around here is to avoid mis-interpretation when checking
      'for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPt = 0
    End If

    'Extract and save the text in the text box
    txtEmitrAbgrClearance.SelectAll()
    strCurrentTxtBoxVal_Ec = txtEmitrAbgrClearance.Text

  End Sub


  Private Sub txtEmitrAbgrClearance_TextChanged(sender As Object, e As EventArgs) Handles txtEmitrAbgrClearance.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtEmitrAbgrClearance.Focus()

  End Sub


  ''' <summary>
  ''' Whole-number boxes set the count to 0 without looking at the text and leave intDecPtLoc as it
  ''' was.
  ''' </summary>
  Private Sub txtNumberOfSpans_Enter(sender As Object, e As EventArgs) Handles txtNumberOfSpans.Enter

    'Note that the txtNumberOfSpans text box may only accept whole numbers
    'Therefore Set the number of decimal point to a value of Zero (0).
    'The work around here is to avoid mis-interpretation when checking
    'for values greater than 1 in the txtBoxKeyPress event procedure.
    intNumberOfDecPt = 0

    'Extract and save the text in the text box
    txtNumberOfSpans.SelectAll()
    strCurrentTxtBoxVal_Ns = txtNumberOfSpans.Text

  End Sub


  Private Sub txtNumberOfSpans_TextChanged(sender As Object, e As EventArgs) Handles txtNumberOfSpans.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtNumberOfSpans.Focus()

  End Sub


  Private Sub txtNumLinks_Enter(sender As Object, e As EventArgs) Handles txtNumLinks.Enter

    'Note that the txtNumLinks text box may only accept whole numbers
    'Therefore Set the number of decimal point to a value of Zero (0).
    'The work around here is to avoid mis-interpretation when checking
    'for values greater than 1 in the txtBoxKeyPress event procedure.
    intNumberOfDecPt = 0

    'Extract and save the text in the text box
    txtNumLinks.SelectAll()
    strCurrentTxtBoxVal_L = txtNumLinks.Text

  End Sub


  Private Sub txtNumLinks_TextChanged(sender As Object, e As EventArgs) Handles txtNumLinks.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtNumLinks.Focus()

  End Sub


  Private Sub txtNumNodes_Enter(sender As Object, e As EventArgs) Handles txtNumNodes.Enter

    'Note that the txtNumNodes text box may only accept whole numbers
    'Therefore Set the number of decimal point to a value of Zero (0).
    'The work around here is to avoid mis-interpretation when checking
    'for values greater than 1 in the txtBoxKeyPress event procedure.
    intNumberOfDecPt = 0

    'Extract and save the text in the text box
    txtNumNodes.SelectAll()
    strCurrentTxtBoxVal_N = txtNumNodes.Text

  End Sub


  Private Sub txtNumNodes_TextChanged(sender As Object, e As EventArgs) Handles txtNumNodes.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtNumNodes.Focus()

  End Sub


  Private Sub txtNumPipeSeg_Enter(sender As Object, e As EventArgs) Handles txtNumPipeSeg.Enter

    'Note that the txtNumPipeSeg text box may only accept whole numbers
    'Therefore Set the number of decimal point to a value of Zero (0).
    'The work around here is to avoid mis-interpretation when checking
    'for values greater than 1 in the txtBoxKeyPress event procedure.
    intNumberOfDecPt = 0

    'Extract and save the text in the text box
    txtNumPipeSeg.SelectAll()
    strCurrentTxtBoxVal_P = txtNumPipeSeg.Text

  End Sub


  Private Sub txtNumPipeSeg_TextChanged(sender As Object, e As EventArgs) Handles txtNumPipeSeg.TextChanged
    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtNumPipeSeg.Focus()

  End Sub


  Private Sub txtNumEmitters_Enter(sender As Object, e As EventArgs) Handles txtNumEmitters.Enter

    'Note that the txtNumEmitters text box may only accept whole numbers
    'Therefore Set the number of decimal point to a value of Zero (0).
    'The work around here is to avoid mis-interpretation when checking
    'for values greater than 1 in the txtBoxKeyPress event procedure.
    intNumberOfDecPt = 0

    'Extract and save the text in the text box
    txtNumEmitters.SelectAll()
    strCurrentTxtBoxVal_E = txtNumEmitters.Text

  End Sub


  Private Sub txtNumEmitters_TextChanged(sender As Object, e As EventArgs) Handles txtNumEmitters.TextChanged

    'Ensure the text box receives focus in order to automatic select
    'all text to be changed inaddition to executing the
    '_Enter event procedure for the control.
    txtNumEmitters.Focus()

  End Sub


  ''' <summary>
  ''' Runs each time a grid cell starts editing. The CType to TextBox throws unless the editing
  ''' control is a TextBox, so every editable column must be a text box column. RemoveHandler before
  ''' AddHandler keeps a single KeyPress subscription when the grid reuses the same editing box for
  ''' a later cell.
  ''' </summary>
  Private Sub dgvInputDataTable_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) _
     Handles dgvInputDataTable.EditingControlShowing


    ' 1 - Removes the context menu during editing, because it interferes with the edit menu
    ' 2 - TextBox Control: Ensures only decimal numbers are entered in the designated column cells
    ' 3 - TextBox Control: Add the Enter and PreviewKeyDown event handlers to the cells of
    '     columns with an index of 3 or greater.

    ' 1 - Remove the context menu
    e.Control.ContextMenu = New ContextMenu()


    '*******************************************************
    ' 2 - TextBox Control: Add the KeyPress event procedure
    '*******************************************************

    ' a) REMOVE THe TextBox Control's KeyPress event procedure in case it exists
    '---------------------------------------
    RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress
    ' b) ADD the TextBox Control's KeyPress event procedure
    '---------------------------------------------------
    AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress

    '*******************************************************************************************
    ' 3 - For each Column with an index of 3 or greater (i.e strictly for data input),
    ' add the following event procedures to delete leading zeros, put a zero before a leading dot (.)
    ' and to restore the value the cell had on entry if the text is left empty.
    '*******************************************************************************************

    If dgvInputDataTable.CurrentCell.ColumnIndex >= 3 Then
      ' Only columns 3 and up get the Enter and PreviewKeyDown handlers, so the empty-text restore
      ' and zero trimming do not apply to columns 0 to 2.
      With CType(e.Control, TextBox)
        ' a) ADD the TextBox Control's Enter event procedure to obtain the current Text
        '-----------------------------------------------------------------------------
        RemoveHandler .Enter, AddressOf dblInputColumnDgv_Enter
        AddHandler .Enter, AddressOf dblInputColumnDgv_Enter

        ' b) ADD the Texbox Control's PreviewKeydown event procedure - This is the MODIFIED
        '    TextBox_KeyDown event procedure which prevents backspace-ing a zero '0.' or a '.'
        '---------------------------------------------------------------------------------
        RemoveHandler .PreviewKeyDown, AddressOf dblInputColumnDgv_PreviewKeydown
        AddHandler .PreviewKeyDown, AddressOf dblInputColumnDgv_PreviewKeydown
      End With

    End If


  End Sub


  ''' <summary>
  ''' Mono cannot commit an emptied cell, raises this event and keeps the cell in edit mode, which
  ''' later fails when the rows are cleared. The cell gets back the value it had, as an empty cell
  ''' does on Tab.
  ''' </summary>
  Private Sub dgvInputDataTable_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvInputDataTable.DataError
    dgvInputDataTable.CancelEdit()
  End Sub


  ''' <summary>
  ''' Runs for every key before the editing box gets it. Tab, Shift+Tab and the arrow keys tidy the
  ''' text before the cell is left, and all other keys update the dot count used by
  ''' TextBox_KeyPress. For example, "007.5" becomes "7.5", "00.5" becomes "0.5", "000" becomes "0"
  ''' and "12." becomes "12". The zero loop reads Text(1) only while the text is longer than one
  ''' character.
  ''' </summary>
  Private Sub dblInputColumnDgv_PreviewKeydown(sender As Object, e As PreviewKeyDownEventArgs)

    Dim txtBoxX As TextBox

    ' Set reference variable
    txtBoxX = CType(sender, TextBox)

    '-------------------------------------------------------------
    ' Process the KeyDown event for the txtBoxX area
    '-------------------------------------------------------------

    ' The work around here is to focus on the current text before the user clicks in the TextBox.
    ' This would enable this event handler to know when the user as changed the text and is attempting
    ' to leave (exit) the TextBox. At this point, this event handler deletes the leading digits
    ' (Zeros), if any, and puts a zero before a leading dot as follows:
    ' (E.g 001235.78 becomes 1235.78, and .78 becomes 0.78).

    If e.KeyData = Keys.Tab _
        OrElse e.KeyCode = Keys.Tab AndAlso e.Modifiers = Keys.Shift _
        OrElse e.KeyData = Keys.Left _
        OrElse e.KeyData = Keys.Up _
        OrElse e.KeyData = Keys.Right _
        OrElse e.KeyData = Keys.Down Then

      '**************************************************************************************
      ' If the text box text is empty, restore the text it had on entry.
      '**************************************************************************************
      If txtBoxX.Text = String.Empty Then
        ' txtCurrentDataItemDblCol holds the text saved by dblInputColumnDgv_Enter. Exit Sub skips
        ' the clean-up steps for the restored text.
        txtBoxX.Text = txtCurrentDataItemDblCol
        Exit Sub
        '**************************************************************************
        ' a) Remove trailing dot (.) from the text in case it exists.
        '**************************************************************************
      ElseIf txtBoxX.Text(txtBoxX.Text.Length - 1) = "." Then
        'Strip off the Trailing dot '.'
        txtBoxX.Text = txtBoxX.Text.Remove(txtBoxX.Text.Length - 1, 1)
      End If

      ' If only the dot was entered, the text is now empty: restore the text it had on entry.
      If txtBoxX.Text = String.Empty Then
        ' Leaving here keeps Text(0) below from being read on an empty string.
        txtBoxX.Text = txtCurrentDataItemDblCol
        Exit Sub
      End If


      '**************************************************************************************
      ' b) or put a zero in front of a leading decimal point, if any (E.g ".5" becomes "0.5")

      If txtBoxX.Text(0) = "." Then
        txtBoxX.Text = txtBoxX.Text.Insert(0, "0")
      End If

      '**************************************************************************************
      ' c) Remove all other leading-zeros only and retain 0.xxx
      '**************************************************************************************
      Do Until txtBoxX.Text(0) <> "0" OrElse txtBoxX.Text.Length = 1

        ' Validate the digit next to the leading Zero digit in the numeric text.
        ' It must exclude only the '.' character,
        ' otherwise delete all leading zeros until you reach the first digit 0-9.
        If txtBoxX.Text(1) = "." Then
          ' If next character is '.', exit the sub, the leading zero is needed in this case.
          Exit Sub
        ElseIf txtBoxX.Text(0) = "0" Then
          'Strip-off the leading-zero
          txtBoxX.Text = txtBoxX.Text.Remove(0, 1)
        End If
      Loop
    Else
      '***************************************************************************
      ' The next few conditional statements determines and sets the value of
      ' intNumberOfDecPt and intDecPtLoc public variables.
      ' This is is to cope with cases where the user
      ' attempts to enter more than one decimal point in the text. And more than
      '    that, with the following prompt when they tend to delete the decimal
      ' point.
      '***************************************************************************

      '***************************************************************************
      ' Notice that since the current selection start
      ' position is zero based for the index, it is necessary to add '1' to it to
      ' cope with the zero based nature of the selection start
      '***************************************************************************
      Dim intSelectionStartPosition = txtBoxX.SelectionStart
      Dim intLineNum As Integer =
        txtBoxX.GetLineFromCharIndex(intSelectionStartPosition)
      Dim intCharPosInLine = intSelectionStartPosition -
                             txtBoxX.GetFirstCharIndexFromLine(intLineNum)
      If txtBoxX.Text.Contains(".") Then
        'Get the location of the decimal point in the current text
        intDecPtLocDgv = txtBoxX.Text.IndexOf(".")
      Else
        ' With no dot, the location is set to 0. The count is already 0 in this branch, so the
        ' Delete and Backspace tests below can only set it to 0 again.
        intDecPtLocDgv = 0
        'Current text in the textbox has no number of decimal point
        'Therefore, set the variable value to zero (0).
        'The work around here is to avoid mis-interpretation when checking
        'for values greater than 1 in the txtBoxKeyPress event procedure.
        intNumberOfDecPtDgv = 0
      End If

      ' Delete removes the character to the right of the caret and Backspace the one to its left.
      ' For "12.5", with the dot at index 2, Delete with the caret at 2 or Backspace with the
      ' caret at 3 removes the dot. The count then goes back to 0, so a new dot will be accepted.
      If e.KeyData = Keys.Delete _
       AndAlso intDecPtLocDgv = intCharPosInLine Then
        intNumberOfDecPtDgv = 0
      End If
      If e.KeyData = Keys.Back _
       AndAlso intDecPtLocDgv + 1 = intCharPosInLine Then
        intNumberOfDecPtDgv = 0
      End If

      ' Marks every other key as a regular input key, so the editing box gets it instead of it
      ' being preprocessed as a dialog key.
      e.IsInputKey = True
    End If


  End Sub


  ''' <summary>
  ''' Filters typed characters for the grid's editing box by column. Columns 0 to 2 take digits and
  ''' Backspace, columns 3 to 23 also take a dot, and other columns are not filtered. Setting
  ''' e.Handled to True drops the character.
  ''' </summary>
  Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)

    ' This Sub allow for proper editing of numeric data.
    ' The Valid DataEntry sub is called each time a character is pressed
    ' while editing a cell.

    ' Note 0: To accept only a decimal number and Backspace Key,
    '         we must exclude every key except 0-9 (code 48-57),
    '         Backspace key (code 8), DOT key (code 46).
    '         Please note that specifically in the data input columns,
    '         only digits, backspace and Dot (.) key should be allowed to enter during
    '         editing process.

    ' Note 1: The keypress event handler terminates if any other keys
    '         (e.g. letter(a-z or A-Z), operator(+-*/()$!%&) etc) was entered,
    '         that is, the event is completely ignored and the key is not added
    '         to the textbox.

    ' Note 2: You may allow the dot key to be entered but impose this rule:
    '         if the dot key is pressed and there is already an existing on-screen old dot
    '         (I mean if the user selected a part of the string containing the dot before
    '         pressing the dot key, this string will be replaced by the new char/string),
    '         ignore this event, i.e. suppose a text box with the value 99.123 is selected,
    '         when the dot key is pressed the selected text is deleted and the new dot key
    '         is inserted in it's place, don't forget to also handle backspace key in
    '         this case otherwise the user won't be able to delete his selection at all.

    '**********************************************************************************
    ' A) DEFINITIONS: NUMBER OF DECIMAL POINTS VS. DECIMAL POINT AND LOCATIONS
    '**********************************************************************************
    ' NUMBER OF DECIMAL POINTS: intNumberOfDecPt (and intNumberOfDecPtDgv for the DataGrid TextBox)
    ' It is the count of the number of Dots '.' (or decimal Points) as entered in the Textbox
    ' Therefore it is either 1 (if a decimal point is present in the text) or 0 if not.
    '**********************************************************************************
    ' DECIMAL POINT LOCATION - intDecPtLoc (and intDecPtLocDgv for the DataGrid TextBox)
    ' -   Index position - index of the string TxtBox.Text where a decimal point as entered
    '     in the Textbox is located, if present.
    ' -   This is obtained when we call the IndexOf method of a String object.
    ' -   If TxtBox.Text ="9.123.
    '     intDecPtLoc = Index value of the Dot (.) = 1 as the Dot starts on 2nd character (Index 1)
    '     intNumberOfDecPt = 1 (because it is present).
    ' -   Therefore, if the second character (index 1) is deleted, intNumberOfDecPt should be returned to 0.
    '     This is because the user would not have more than one decimal point at this time.
    '**********************************************************************************


    '===================================================================================
    Dim dgvColIndex As Integer = dgvInputDataTable.CurrentCell.ColumnIndex

    ' dgvColIndex here is a local that hides the form-level field of the same name, so the field
    ' kept by MouseClick is neither read nor changed.
    Select Case dgvColIndex
      Case 0, 1, 2 '(whole numbers only)
        If Not Char.IsDigit(e.KeyChar) _
        AndAlso e.KeyChar <> ControlChars.Back _
        AndAlso e.KeyChar <> "09" _
        AndAlso e.KeyChar <> "127" _
      Then
          ' Invalid character, don't allow key to be entered
          ' when the Textbox.KeyPress event handler is completed,
          ' the key will be ignored immediately by the TextBox or
          ' TextEditor underlying control and the invalid character will
          ' not be inserted into the text.
          e.Handled = True
        End If

      Case 3 To 23 '(user input column - can take any real number)
        If Not Char.IsDigit(e.KeyChar) _
        AndAlso e.KeyChar <> "." _
        AndAlso e.KeyChar <> ControlChars.Back _
        AndAlso e.KeyChar <> "09" _
        AndAlso e.KeyChar <> "127" _
      Then
          ' Invalid character, don't allow key to be entered
          ' when the Textbox.KeyPress event handler is completed,
          ' the key will be ignored immediately by the TextBox or
          ' TextEditor underlying control and the invalid character will
          ' not be inserted into the text.
          e.Handled = True
        End If

        ' If the user pressed the '.' Symbol, increment the
        ' intNumberOfDecPt value by +1 since it was a decimal point
        ' in case the user attempts to enter more than one decimal point
        ' in the text.
        If e.KeyChar = "." AndAlso CType(sender, TextBox).SelectedText.Contains(".") Then intNumberOfDecPtDgv = 0
        If e.KeyChar = "." Then intNumberOfDecPtDgv += 1
        ' Prevent or ignore the second '.' symbol
        If e.KeyChar = "." AndAlso intNumberOfDecPtDgv > 1 Then
          ' The count is incremented before this test, so after a dot is rejected it stays above 1
          ' until PreviewKeydown or dblInputColumnDgv_Enter resets it.
          e.Handled = True
        End If
    End Select


  End Sub


  ''' <summary>
  ''' Runs on entry into an editing box in columns 3 and up. It records whether the text has a dot
  ''' (count 1 or 0) and where it is. It then saves the text, which PreviewKeydown restores when the
  ''' box is left empty and MouseClick uses to fill an empty cell.
  ''' </summary>
  Private Sub dblInputColumnDgv_Enter(sender As Object, e As EventArgs)


    '
    ' The work around here is to focus on the current text before the user clicks in the TextBox.
    ' This would enable the PreviewKeyDown event handler to restore this text if the user
    ' leaves the TextBox empty.
    ' This event handler is only triggered in the data input columns
    ' DataCells of the datagridview table.


    Dim txtBoxX As TextBox

    ' Set reference variable
    txtBoxX = CType(sender, TextBox)

    '----------------------------------------------------
    ' Process Code for events on entry into the control txtBoxX
    ' ---------------------------------------------------------
    ' Record the current location of the decimal point in the text
    ' and the number of decimal points (1 or 0)
    '-----------------------------------------------------------------------
    If txtBoxX.Text.Contains(".") Then
      'Get the location of the decimal point in the current text
      intDecPtLocDgv = txtBoxX.Text.IndexOf(".")
      'Remember the number of decimals point likely to have been entered in the text
      intNumberOfDecPtDgv = 1
    Else
      'Current text in the textbox has no number of decimal point
      'Therefore, set the variable value to zero (0). The work around here is to avoid
      'mis-interpretations when checking for values greater than 1 in the txtBoxKeyPress event procedure.
      intNumberOfDecPtDgv = 0
    End If
    txtBoxX.SelectAll()
    txtCurrentDataItemDblCol = txtBoxX.Text

  End Sub


  Private Sub dblInputColumnDgv_TextChanged(sender As Object, e As EventArgs)

    'Ensure the text box receives focus in order to automatic select
    'all text to be changed.
    CType(sender, TextBox).Focus()

  End Sub


#Region "Index Cell: Event handlers to obtain value to be restored when escape key is pressed"

  ''' <summary>
  ''' Moves the current cell indices into the _Prev fields, then on a left click fills the previous
  ''' cell if it was left empty. Before the first click the stored indices are 0, so cell (0,0) is
  ''' the first one checked.
  ''' </summary>
  Private Sub dgvInputDataTable_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvInputDataTable.MouseClick


    ' 1 - Save the current column index prior to the user clicking on a new cell
    dgvColIndex_Prev = dgvColIndex

    ' 2 - Save the current row index prior to the user clicking on a new cell
    dgvRowIndex_Prev = dgvRowIndex

    ' 3 - Save the value of the current column index
    dgvColIndex = dgvInputDataTable.CurrentCell.ColumnIndex

    ' 4 - Save the value of the current row index
    dgvRowIndex = dgvInputDataTable.CurrentCell.RowIndex

    ' The saved text is copied here, before a later dblInputColumnDgv_Enter can replace it.
    txtPrevDataItemDblCol = txtCurrentDataItemDblCol

    Select Case e.Button

      Case MouseButtons.Left

        ' 5 - Process the datagridview table in the previous cell prior to the user leaving
        '     that column, as it could have been empty (i.e. no data cell). A previous row
        '     clicked in a longer table of another project is no longer there.
        If dgvRowIndex_Prev < dgvInputDataTable.Rows.Count AndAlso Convert.ToString(dgvInputDataTable.Rows(dgvRowIndex_Prev).Cells(dgvColIndex_Prev).Value) = "" Then

          ' Assign the previous value to the empty cell
          Dim dblEmptyCellValue As Double
          ' TryParse leaves 0 when the saved text is empty or not a number, so the empty cell then
          ' gets 0. Parsing uses the current culture.
          Double.TryParse(txtPrevDataItemDblCol, dblEmptyCellValue)
          dgvInputDataTable.Rows(dgvRowIndex_Prev) _
              .Cells(dgvColIndex_Prev).Value = dblEmptyCellValue
        End If


      ' Right clicks only update the saved indices and text above.
      Case MouseButtons.Right

    End Select

  End Sub

#End Region 'Index Cell: Event handlers to obtain value to be restored when escape key is pressed

#End Region 'Events handlers associated with the Input Data Tab Pages


#Region "Events handlers associated with the TabControl1 Control"

  ''' <summary>
  ''' Deletes a folder tree from the bottom up: its files, then each subfolder recursively, then the
  ''' folder itself once it is empty. Directory.Delete without the recursive flag throws on a
  ''' non-empty folder, so this order is needed. A folder that does not exist is skipped without a
  ''' message.
  ''' </summary>
  Private Sub DeleteProject(ByVal DirPath As String)

    ' Delete folder, files and Subfolders and their files

    If Directory.Exists(DirPath) Then
      Try
        ' Delete all files from the folder.
        For Each strFile As String In Directory.GetFiles(DirPath)
          File.Delete(strFile)
        Next
        ' Recursively call the DeleteProject Subroutine to delete
        ' every directory that exists starting from the DirPath to
        ' every directory and their subdirectories in the DirPath
        For Each subdirectory As String In Directory.GetDirectories(DirPath)
          DeleteProject(subdirectory)
        Next

        ' Delete main folder, from which all files and subfolders
        ' have been deleted

        Directory.Delete(DirPath)
      Catch ex As Exception
        ' A failure, such as a file open elsewhere or a read-only file, stops deletion in that
        ' folder only. Each level has its own Try, so the message appears for the failing folder
        ' and again for each parent that is left non-empty.
        MessageBox.Show("   Cannot delete the current project: '" & strCurrentProjectName & "'. Perhaps" & _
                vbCrLf & "   a file in the project folder is openned with another application." & _
                vbCrLf & "   Please check!",
                " Delete a project", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End Try
    End If

  End Sub

  Private Sub CutToolStripButton_Click(sender As Object, e As EventArgs) _
    Handles CutToolStripButton.Click


    ' When project folder is cut or deleted, all its files including the Chart Files are deleted

    Dim result As DialogResult
    result = MessageBox.Show("   Are you sure you want to delete the project " & vbCrLf & "   '" &
                             strCurrentProjectName & "' ?",
                             " Delete a project", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

    ' Only a Yes answer deletes anything. The path is the configuration folder plus the project
    ' name, joined without a separator.
    If result = DialogResult.Yes Then
      ' Delete the current project folder, files and folders along the path
      strCurrentProjectPath = strSystemConfigLevelPath & strCurrentProjectName
      DeleteProject(strCurrentProjectPath)
      ' Update system configuration displays if Tree View Control 1 tab is selected
      blnIsJustDel = True
      ' blnIsJustDel is set to True just before this call, so it is already True when
      ' ListSystemsProjects runs.
      Call ListSystemsProjects()
    Else
      ' User choses No Delete Project Folder
      ' Closes the MessageBox
      Exit Sub
    End If

  End Sub


  ''' <summary>
  ''' Creates "&lt;name&gt;_Copy" next to the current project. The copy then becomes the current
  ''' project, so pressing Copy again gives "&lt;name&gt;_Copy_Copy".
  ''' </summary>
  Private Sub CopyToolStripButton_Click(sender As Object, e As EventArgs) _
  Handles CopyToolStripButton.Click


    Dim strCurrentProjFolderPath As String
    Dim strCurrentChartsFolderPath As String
    Dim strCopyFolderPath As String
    Dim strCopyChartsFolderPath As String
    Dim result As DialogResult


    ' Paths are built by plain concatenation, so strSystemConfigLevelPath must end with a path
    ' separator. For example, "...\Config\" & "P1" gives "...\Config\P1".
    strCurrentProjFolderPath = strSystemConfigLevelPath & strCurrentProjectName
    strCurrentChartsFolderPath = strSystemConfigLevelPath & strCurrentProjectName &
                                 "\Charts"
    ' When project folder is copied, only the files in the project folder
    ' and in its Charts folder are copied
    ' Files in the Project Folder are copied into the Copy Project Folder
    strCopyFolderPath = strSystemConfigLevelPath & strCurrentProjectName & "_Copy"

    strCopyChartsFolderPath = strSystemConfigLevelPath & strCurrentProjectName &
                              "_Copy\Charts"

    ' If a project folder with the same name as the Destination Copy folder name exists,
    ' Prompt the User for 'Yes Overwrite project with same name' or 'No Don't Overwrite'
    ' if Yes selected, Call Delete function which will delete the existing copy project folder
    If Directory.Exists(strCopyFolderPath) Then
      result = MessageBox.Show("   A project with the same name as the destination project " & vbCrLf &
                               "   folder '" & strCurrentProjectName & "_Copy' exists in the current" & vbCrLf &
                               "   system configuration folder!" & vbCrLf & vbCrLf &
                               "   Are you sure you want to overwrite the contents of that " & vbCrLf & "   folder?",
                               " Delete a project", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
      ' Answering No leaves the existing folder in place, so the test below fails and nothing is
      ' copied.
      If result = DialogResult.Yes Then
        '  Delete CopyProject Folder
        DeleteProject(strCopyFolderPath)
      End If
    End If
    '  If result is 'Yes' or the project directory does not exist, create a copy of the project
    If Not Directory.Exists(strCopyFolderPath) _
        OrElse result = DialogResult.Yes Then

      ' Reached when no copy folder exists or the user chose Yes. When no prompt was shown, result
      ' keeps its default, DialogResult.None. If the user chose Yes but the delete failed, copying
      ' still goes ahead into the existing folder: files with the same name are overwritten and
      ' other files stay.
      Directory.CreateDirectory(strCopyFolderPath)
      ' CreateDirectory does nothing for a folder that already exists, and it creates any missing
      ' parent folder.
      Directory.CreateDirectory(strCopyChartsFolderPath)

      ' Just copy all files in the current project's Charts folder into
      ' the copy project's Charts folder
      Dim entryTargetDir, entryCopyDir As String
      ' GetFileSystemEntries throws when the Charts folder is missing, and every entry, folder or
      ' file, goes to File.Copy. So Charts must exist and hold only files, and nothing in this
      ' method catches either error.
      For Each entryTargetDir In Directory.GetFileSystemEntries(
          strCurrentChartsFolderPath)
        File.Copy(entryTargetDir, strCopyChartsFolderPath & "\" & Path.GetFileName(entryTargetDir),
                  True)
      Next
      ' Just copy all files in the current project SubFolder root into
      ' the copy project folder
      For Each entryCopyDir In Directory.GetFileSystemEntries(strCurrentProjFolderPath)
        ' Subfolders, including Charts, are skipped here. Charts was copied above, and any other
        ' subfolder is not copied at all.
        If Not Directory.Exists(entryCopyDir) Then
          File.Copy(entryCopyDir, strCopyFolderPath & "\" & Path.GetFileName(entryCopyDir),
                    True)
        End If
      Next

      ' Update the system configuration project list treeview only if
      ' libTreeView1 Tab is selected
      blnIsJustCopy = True

      ' Change the Current project with the just copied project folder name
      strCurrentProjectName = strCurrentProjectName & "_Copy"
      ' After this the copy is the current project, so a later Delete, Copy or Rename acts on the
      ' copy.
      Call ListSystemsProjects()
    End If
  End Sub


  Private Sub RenameToolStripButton_Click(sender As Object, e As EventArgs) _
      Handles RenameToolStripButton.Click

    Dim strNewProjectName As String = String.Empty
    Dim strCurrentProjFolderPath As String
    Dim strCurrentChartsFolderPath As String
    Dim strNewCopyProjFolderPath As String
    Dim strNewCopyChartsFolderPath As String
    Dim blnExists As Boolean

    Dim frmCreateProjectDlgBox As New frmCreateProjectDlgBox()
    frmCreateProjectDlgBox.ShowDialog()
    If frmCreateProjectDlgBox.blnIsNewProject Then
      ' An empty name makes the tested path the configuration folder itself, so when that folder
      ' exists it is reported as an existing project.
      strNewProjectName = frmCreateProjectDlgBox.txtNewProjectName.Text
      ' Check to ensure a project folder with the same name as the specified project name does not exists
      ' in the current configuration folder
      Try
        ' ChDir is used as an existence test. It succeeds when the folder exists, which counts as
        ' a name clash, and throws when it does not, which the empty Catch takes to mean the name
        ' is free. When it succeeds it also changes the process's current directory.
        ChDir(strSystemConfigLevelPath & strNewProjectName)
        MessageBox.Show("  Project with the same name exists in the current system " & vbCrLf & "  configuration option folder. Specify a different project" & vbCrLf & "  name or delete the existing project!",
                        "Project with the same name exists", MessageBoxButtons.OK, MessageBoxIcon.Information)
        blnExists = True
      Catch ex As Exception
        ' Do Nothing
      End Try
      ' Renaming is done as a copy followed by a delete. The top-level files and every subfolder
      ' reach the new folder before the old folder is removed.
      If Not blnExists Then
        strCurrentProjFolderPath = strSystemConfigLevelPath & strCurrentProjectName
        strCurrentChartsFolderPath = strSystemConfigLevelPath & strCurrentProjectName &
                                     "\Charts"
        strNewCopyProjFolderPath = strSystemConfigLevelPath & strNewProjectName
        strNewCopyChartsFolderPath = strSystemConfigLevelPath & strNewProjectName &
                                     "\Charts"
        Directory.CreateDirectory(strNewCopyProjFolderPath)
        Directory.CreateDirectory(strNewCopyChartsFolderPath)
        ' Just copy all the files in the current project's Chart folder
        Dim entryChartDir, entryCopyDir As String
        ' As in Copy, the current project must have a Charts folder that holds only files, because
        ' GetFileSystemEntries throws when the folder is missing and every entry is passed to
        ' File.Copy.
        For Each entryChartDir In Directory.GetFileSystemEntries(
            strCurrentChartsFolderPath)
          File.Copy(entryChartDir,
                    strNewCopyChartsFolderPath & "\" & Path.GetFileName(entryChartDir), True)
        Next entryChartDir
        ' Just copy all files in the current project SubFolder root into
        ' the new project folder
        For Each entryCopyDir In Directory.GetFileSystemEntries(strCurrentProjFolderPath)
          If Not Directory.Exists(entryCopyDir) Then
            File.Copy(entryCopyDir, strNewCopyProjFolderPath & "\" & Path.GetFileName(entryCopyDir),
                      True)
          Else
            My.Computer.FileSystem.CopyDirectory(entryCopyDir, strNewCopyProjFolderPath & "\" & Path.GetFileName(entryCopyDir), True)
          End If
        Next entryCopyDir
        ' Delete the current project folder
        DeleteProject(strCurrentProjFolderPath)

        ' Update the system configuration project list treeview only if
        ' libTreeView1 Tab is selected
        ' Make a New project name the current project name
        blnIsJustRename = True
        ' This runs even when DeleteProject could not remove the old folder, and in that case both
        ' folders stay on disk.
        strCurrentProjectName = strNewProjectName

        ' blnIsJustRename is set to True and the new name made current before this call, so
        ' ListSystemsProjects sees both.
        Call ListSystemsProjects()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Selecting the first tab clears the three open flags, applies the tab-page enable state, then
  ''' refreshes the project list, in that order. The other tabs rebuild their status text from the
  ''' current configuration option and project name each time they are selected.
  ''' </summary>
  Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

    If TabControl1.SelectedTab Is TabControl1.TabPages(0) Then
      blnTabControl1Open = False
      blnTabControl2Open = False
      blnTabControl3Open = False

      Call SetEnableAttributesTabPages()
    End If

    ' Update system configuration displays if Tree View Control 1 tab is selected
    If TabControl1.SelectedTab Is TabControl1.TabPages(0) Then Call ListSystemsProjects()

    ' Change TxtSatus Texts based on the selected tab
    ' Input Data Tab Page (2)
    If TabControl1.SelectedTab Is TabControl1.TabPages(1) Then
      Me.txtStatusBarInputData.Text =
          "Input Data  |  " & strSystemConfigOption &
          "  | " & strCurrentProjectName & "   =======>" & "   Alt: Highlight Access-Keys" & "  |  " &
          "Alt+Access-Key: Activate a Navigation Button"
      ' Puts the caret in txtTotalH each time the input tab is shown.
      Me.txtTotalH.Focus()
      ' Output Data Tab Page (3)
    ElseIf TabControl1.SelectedTab Is TabControl1.TabPages(2) Then
      Me.txtStatusBarOutputData.Text =
          "Output Data  |  " & strSystemConfigOption &
          "  |  " & strCurrentProjectName & "   =======>" & "   Alt: Highlight Access-Keys" & "  |  " &
          "Alt+Access-Key: Activate a Navigation Button"
      ' Output Charts Tab Page (4)
    ElseIf TabControl1.SelectedTab Is TabControl1.TabPages(3) Then
      Me.txtStatusBarOutputCharts.Text =
          "Output Charts  |  " & strSystemConfigOption &
          "  |  " & strCurrentProjectName & "   =======>" & "   Alt: Highlight Access-Keys" & "  |  " &
          "Alt+Access-Key: Activate a Navigation Button"
    End If

  End Sub

#End Region 'Events handlers associated with the TabControl1 Control

#Region "Events handlers associated with the Help menu Control"

  Private Sub mnuAboutDorvaVel_Item_Click(sender As Object, e As EventArgs) _
          Handles mnuAboutDorvaVel_Item.Click

    Dim frmAboutDorvaVel As New frmAboutDorvaVel()

    frmAboutDorvaVel.ShowDialog()

  End Sub


  ''' <summary>
  ''' HelpInfoLiterature gets all three view flags and both indices. Each handler sets only its own
  ''' flag and index, and the others keep the value they last had.
  ''' </summary>
  Private Sub mnuViewManual_Item_Click(sender As Object, e As EventArgs) _
        Handles mnuViewManual_Item.Click

    blnViewManual = True
    ' A separator is added here, so strProjectsLevelPath is used without a trailing one, unlike
    ' strSystemConfigLevelPath.
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  ''' <summary>
  ''' Only sets the flag. Nothing opens until a chapter item is chosen.
  ''' </summary>
  Private Sub mnuIndex_Item_Click(sender As Object, e As EventArgs) _
      Handles mnuIndex_Item.Click

    blnViewChapters = True

  End Sub


  Private Sub Chapter1ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
    Handles Chapter1ToolStripMenuItem.Click

    blnViewChapters = True
    ' Chapter indices run from 1 to 6 in menu order, and the literature items below use 1 to 6 in
    ' the same way.
    intChapterIndex = 1
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub Chapter2ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
   Handles Chapter2ToolStripMenuItem.Click

    blnViewChapters = True
    intChapterIndex = 2
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub Chapter3ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles Chapter3ToolStripMenuItem.Click

    blnViewChapters = True
    intChapterIndex = 3
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub Chapter4ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles Chapter4ToolStripMenuItem.Click

    blnViewChapters = True
    intChapterIndex = 4
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub Chapter5ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles Chapter5ToolStripMenuItem.Click

    blnViewChapters = True
    intChapterIndex = 5
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub Chapter6ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles Chapter6ToolStripMenuItem.Click

    blnViewChapters = True
    intChapterIndex = 6
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  ''' <summary>
  ''' Only sets the flag. Nothing opens until a literature item is chosen.
  ''' </summary>
  Private Sub LiteratureToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles LiteratureToolStripMenuItem.Click

    blnViewLiterature = True

  End Sub


  Private Sub LinearmoveHydrIToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles LinearmoveHydrIToolStripMenuItem.Click

    blnViewLiterature = True
    intLiteratureIndex = 1
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub LinearmoveHydraulIIToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles LinearmoveHydraulIIToolStripMenuItem.Click

    blnViewLiterature = True
    intLiteratureIndex = 2
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub LinearmoveHydraulIIIToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles LinearmoveHydraulIIIToolStripMenuItem.Click

    blnViewLiterature = True
    intLiteratureIndex = 3
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub LinearmovePresProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles LinearmovePresProfileToolStripMenuItem.Click

    blnViewLiterature = True
    intLiteratureIndex = 4
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub CenterPivotMangementToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles CenterPivotMangementToolStripMenuItem.Click

    blnViewLiterature = True
    intLiteratureIndex = 5
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub


  Private Sub DesignOperationSprinklerSToolStripMenuItem_Click(sender As Object, e As EventArgs) _
  Handles DesignOperationSprinklerSToolStripMenuItem.Click

    blnViewLiterature = True
    intLiteratureIndex = 6
    HlpLitrature.HelpInfoLiterature(strProjectsLevelPath & "\HelpDocAndLiterature",
                                    blnViewManual, blnViewChapters,
                                    blnViewLiterature, intChapterIndex, intLiteratureIndex)

  End Sub

#End Region 'Events handlers associated with the Help menu Control

#End Region 'Event Handlers procedures

#Region "Form Controls Declaration"



#End Region 'Form Controls Declaration

#Region "Form-level Private Variable declarations"

#Region "Form-level Private Data Items in Data Input and Output Window Declarations"

#Region "Common Private Variables for both input Data and Output Data dgvVarGrid grids"

#End Region 'Common Private Variables for both input Data and Output Data dgvVarGrid grids

#End Region 'Form-level Private Data Items in Data Input and Output Window Declarations

#End Region 'Form-level Private Variable declarations

End Class

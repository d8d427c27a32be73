Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '*********************************************************************************************************
    'Module level Data dictionary:
    '
    '         'Following wat_chrct name is same as in excel file.
    '       strCurrentTxtBoxVal_hi is windows textbox's current record of text box value for input hi.
    '       strCurrentTxtBoxVal_W
    '       strCurrentTxtBoxVal_Ll
    '       strCurrentTxtBoxVal_Ld
    '       strCurrentTxtBoxVal_Sl
    '       strCurrentTxtBoxVal_Sa
    '       strCurrentTxtBoxVal_St
    '       strCurrentTxtBoxVal_Dl
    '       strCurrentTxtBoxVal_Ec
    '       strCurrentTxtBoxVal_Ns
    '       strCurrentTxtBoxVal_L
    '       strCurrentTxtBoxVal_N
    '
    '       intNumberOfDecPt used to record # of decimal point in a string
    '       intDecPtLoc used fo record decimal location.
    '
    '*********************************************************************************************************

    Dim strCurrentTxtBoxVal_hi As String


#Region "hi, W, Ll, Ld, Sl, Sa, St, Dl, Ec, Ns, L, N"

    ''' <summary>
    ''' PreviewKeyDown event for txtPrvMaxInletPres
    ''' </summary>
    Private Sub txtPrvMaxInletPres_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtPrvMaxInletPres.PreviewKeyDown

        ' KeyData = Keys.Tab matches a bare Tab only, and the second test catches Shift+Tab. Any
        ' other combination, such as Ctrl+Tab, falls to the Else branch. PreviewKeyDown runs
        ' before the key is processed for navigation, so the clean-up finishes before focus leaves
        ' the box.
        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            ' Exit Sub is required here. The steps below read the first and last characters, so
            ' they assume the text holds at least one character.
            If txtPrvMaxInletPres.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtPrvMaxInletPres.Text = strCurrentTxtBoxVal_hi
                Exit Sub
            End If

            ' The trailing point goes first, so "12." becomes "12" before the leading checks run.
            If txtPrvMaxInletPres.Text(txtPrvMaxInletPres.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtPrvMaxInletPres.Text = txtPrvMaxInletPres.Text.Remove(txtPrvMaxInletPres.Text.Length - 1, 1) 'Remove last character
            End If

            ' A zero goes in front of a leading point, so ".123" becomes "0.123".
            If txtPrvMaxInletPres.Text.Length > 0 AndAlso txtPrvMaxInletPres.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtPrvMaxInletPres.Text = txtPrvMaxInletPres.Text.Insert(0, "0")
            End If

            ' The length test keeps a lone zero, so "000" ends as "0" and "0070" ends as "70".
            While txtPrvMaxInletPres.Text.Length > 1 AndAlso txtPrvMaxInletPres.Text(0) = "0" 'remove all leading zero
                ' Exiting keeps the zero in front of a decimal point, so "00.5" stops at "0.5"
                ' instead of becoming ".5".
                If txtPrvMaxInletPres.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtPrvMaxInletPres.Text = txtPrvMaxInletPres.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            ' tabColumn is the caret's position within its line, and on the first line it equals
            ' SelectionStart. For "12.5" with the caret after "2", it is 2.
            tabSelectionStart = txtPrvMaxInletPres.SelectionStart
            tabLine = txtPrvMaxInletPres.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtPrvMaxInletPres.GetFirstCharIndexFromLine(tabLine)


            ' In a one-line If, everything after Else belongs to the Else, including the statement
            ' after the colon. So the count is reset only when the text holds no point, and in
            ' that case intDecPtLoc is 0.
            If txtPrvMaxInletPres.Text.Contains(".") Then intDecPtLoc = txtPrvMaxInletPres.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            ' Delete removes the character after the caret. When the caret column equals the
            ' point's index, the point is about to go and the count drops to 0. In "12.5" that is
            ' the caret at column 2.
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            ' Backspace removes the character before the caret, so the point goes when the caret
            ' is one column past it. In "12.5" that is column 3.
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            ' Marking the key as an input key makes the box handle it as its own input rather than
            ' the form taking it as a dialog or navigation key, as with Ctrl+Tab. Tab and
            ' Shift+Tab never reach this branch, so they still move focus.
            e.IsInputKey = True 'Not sure why i need this.

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the inlet pressure box. An empty entry is refilled from strCurrentTxtBoxVal_W.
    ''' </summary>
    Private Sub txtWatTemp_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtWatTemp.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtWatTemp.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtWatTemp.Text = strCurrentTxtBoxVal_W
                Exit Sub
            End If

            If txtWatTemp.Text(txtWatTemp.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtWatTemp.Text = txtWatTemp.Text.Remove(txtWatTemp.Text.Length - 1, 1) 'Remove last character
            End If

            If txtWatTemp.Text.Length > 0 AndAlso txtWatTemp.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtWatTemp.Text = txtWatTemp.Text.Insert(0, "0")
            End If

            While txtWatTemp.Text.Length > 1 AndAlso txtWatTemp.Text(0) = "0" 'remove all leading zero
                If txtWatTemp.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtWatTemp.Text = txtWatTemp.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            tabSelectionStart = txtWatTemp.SelectionStart
            tabLine = txtWatTemp.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtWatTemp.GetFirstCharIndexFromLine(tabLine)


            If txtWatTemp.Text.Contains(".") Then intDecPtLoc = txtWatTemp.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            e.IsInputKey = True 'Not sure why i need this.

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the inlet pressure box. An empty entry is refilled from
    ''' strCurrentTxtBoxVal_Ll.
    ''' </summary>
    Private Sub txtLateralLength_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtLateralLength.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtLateralLength.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtLateralLength.Text = strCurrentTxtBoxVal_Ll
                Exit Sub
            End If

            If txtLateralLength.Text(txtLateralLength.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtLateralLength.Text = txtLateralLength.Text.Remove(txtLateralLength.Text.Length - 1, 1) 'Remove last character
            End If

            If txtLateralLength.Text.Length > 0 AndAlso txtLateralLength.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtLateralLength.Text = txtLateralLength.Text.Insert(0, "0")
            End If

            While txtLateralLength.Text.Length > 1 AndAlso txtLateralLength.Text(0) = "0" 'remove all leading zero
                If txtLateralLength.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtLateralLength.Text = txtLateralLength.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            tabSelectionStart = txtLateralLength.SelectionStart
            tabLine = txtLateralLength.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtLateralLength.GetFirstCharIndexFromLine(tabLine)


            If txtLateralLength.Text.Contains(".") Then intDecPtLoc = txtLateralLength.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            e.IsInputKey = True 'Not sure why i need this.

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the inlet pressure box. An empty entry is refilled from
    ''' strCurrentTxtBoxVal_Ld.
    ''' </summary>
    Private Sub txtLateralDiameter_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtLateralDiameter.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtLateralDiameter.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtLateralDiameter.Text = strCurrentTxtBoxVal_Ld
                Exit Sub
            End If

            If txtLateralDiameter.Text(txtLateralDiameter.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtLateralDiameter.Text = txtLateralDiameter.Text.Remove(txtLateralDiameter.Text.Length - 1, 1) 'Remove last character
            End If

            If txtLateralDiameter.Text.Length > 0 AndAlso txtLateralDiameter.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtLateralDiameter.Text = txtLateralDiameter.Text.Insert(0, "0")
            End If

            While txtLateralDiameter.Text.Length > 1 AndAlso txtLateralDiameter.Text(0) = "0" 'remove all leading zero
                If txtLateralDiameter.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtLateralDiameter.Text = txtLateralDiameter.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            tabSelectionStart = txtLateralDiameter.SelectionStart
            tabLine = txtLateralDiameter.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtLateralDiameter.GetFirstCharIndexFromLine(tabLine)


            If txtLateralDiameter.Text.Contains(".") Then intDecPtLoc = txtLateralDiameter.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            e.IsInputKey = True 'Not sure why i need this.

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the inlet pressure box. An empty entry is refilled from
    ''' strCurrentTxtBoxVal_Sl.
    ''' </summary>
    Private Sub txtSpanLength_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtSpanLength.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtSpanLength.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtSpanLength.Text = strCurrentTxtBoxVal_Sl
                Exit Sub
            End If

            If txtSpanLength.Text(txtSpanLength.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtSpanLength.Text = txtSpanLength.Text.Remove(txtSpanLength.Text.Length - 1, 1) 'Remove last character
            End If

            If txtSpanLength.Text.Length > 0 AndAlso txtSpanLength.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtSpanLength.Text = txtSpanLength.Text.Insert(0, "0")
            End If

            While txtSpanLength.Text.Length > 1 AndAlso txtSpanLength.Text(0) = "0" 'remove all leading zero
                If txtSpanLength.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtSpanLength.Text = txtSpanLength.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            tabSelectionStart = txtSpanLength.SelectionStart
            tabLine = txtSpanLength.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtSpanLength.GetFirstCharIndexFromLine(tabLine)


            If txtSpanLength.Text.Contains(".") Then intDecPtLoc = txtSpanLength.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            e.IsInputKey = True 'Not sure why i need this.

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the inlet pressure box. An empty entry is refilled from
    ''' strCurrentTxtBoxVal_Sa.
    ''' </summary>
    Private Sub txtSpanALt_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtSpanAlt.PreviewKeyDown


        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtSpanAlt.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtSpanAlt.Text = strCurrentTxtBoxVal_Sa
                Exit Sub
            End If

            If txtSpanAlt.Text(txtSpanAlt.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtSpanAlt.Text = txtSpanAlt.Text.Remove(txtSpanAlt.Text.Length - 1, 1) 'Remove last character
            End If

            If txtSpanAlt.Text.Length > 0 AndAlso txtSpanAlt.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtSpanAlt.Text = txtSpanAlt.Text.Insert(0, "0")
            End If

            While txtSpanAlt.Text.Length > 1 AndAlso txtSpanAlt.Text(0) = "0" 'remove all leading zero
                If txtSpanAlt.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtSpanAlt.Text = txtSpanAlt.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            tabSelectionStart = txtSpanAlt.SelectionStart
            tabLine = txtSpanAlt.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtSpanAlt.GetFirstCharIndexFromLine(tabLine)


            If txtSpanAlt.Text.Contains(".") Then intDecPtLoc = txtSpanAlt.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            e.IsInputKey = True 'Not sure why i need this.

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the inlet pressure box. An empty entry is refilled from
    ''' strCurrentTxtBoxVal_St.
    ''' </summary>
    Private Sub txtSuppTowrHeight_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtSuppTowrHeight.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtSuppTowrHeight.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtSuppTowrHeight.Text = strCurrentTxtBoxVal_St
                Exit Sub
            End If

            If txtSuppTowrHeight.Text(txtSuppTowrHeight.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtSuppTowrHeight.Text = txtSuppTowrHeight.Text.Remove(txtSuppTowrHeight.Text.Length - 1, 1) 'Remove last character
            End If

            If txtSuppTowrHeight.Text.Length > 0 AndAlso txtSuppTowrHeight.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtSuppTowrHeight.Text = txtSuppTowrHeight.Text.Insert(0, "0")
            End If

            While txtSuppTowrHeight.Text.Length > 1 AndAlso txtSuppTowrHeight.Text(0) = "0" 'remove all leading zero
                If txtSuppTowrHeight.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtSuppTowrHeight.Text = txtSuppTowrHeight.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            tabSelectionStart = txtSuppTowrHeight.SelectionStart
            tabLine = txtSuppTowrHeight.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtSuppTowrHeight.GetFirstCharIndexFromLine(tabLine)


            If txtSuppTowrHeight.Text.Contains(".") Then intDecPtLoc = txtSuppTowrHeight.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            e.IsInputKey = True 'Not sure why i need this.

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the inlet pressure box. An empty entry is refilled from
    ''' strCurrentTxtBoxVal_Dl.
    ''' </summary>
    Private Sub txtAvDrptubLength_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtAvDrptubLength.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtAvDrptubLength.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtAvDrptubLength.Text = strCurrentTxtBoxVal_Dl
                Exit Sub
            End If

            If txtAvDrptubLength.Text(txtAvDrptubLength.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtAvDrptubLength.Text = txtAvDrptubLength.Text.Remove(txtAvDrptubLength.Text.Length - 1, 1) 'Remove last character
            End If

            If txtAvDrptubLength.Text.Length > 0 AndAlso txtAvDrptubLength.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtAvDrptubLength.Text = txtAvDrptubLength.Text.Insert(0, "0")
            End If

            While txtAvDrptubLength.Text.Length > 1 AndAlso txtAvDrptubLength.Text(0) = "0" 'remove all leading zero
                If txtAvDrptubLength.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtAvDrptubLength.Text = txtAvDrptubLength.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            tabSelectionStart = txtAvDrptubLength.SelectionStart
            tabLine = txtAvDrptubLength.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtAvDrptubLength.GetFirstCharIndexFromLine(tabLine)


            If txtAvDrptubLength.Text.Contains(".") Then intDecPtLoc = txtAvDrptubLength.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            e.IsInputKey = True 'Not sure why i need this.

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the inlet pressure box. An empty entry is refilled from
    ''' strCurrentTxtBoxVal_Ec.
    ''' </summary>
    Private Sub txtEmitrAbgrClearance_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtEmitrAbgrClearance.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtEmitrAbgrClearance.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtEmitrAbgrClearance.Text = strCurrentTxtBoxVal_Ec
                Exit Sub
            End If

            If txtEmitrAbgrClearance.Text(txtEmitrAbgrClearance.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtEmitrAbgrClearance.Text = txtEmitrAbgrClearance.Text.Remove(txtEmitrAbgrClearance.Text.Length - 1, 1) 'Remove last character
            End If

            If txtEmitrAbgrClearance.Text.Length > 0 AndAlso txtEmitrAbgrClearance.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtEmitrAbgrClearance.Text = txtEmitrAbgrClearance.Text.Insert(0, "0")
            End If

            While txtEmitrAbgrClearance.Text.Length > 1 AndAlso txtEmitrAbgrClearance.Text(0) = "0" 'remove all leading zero
                If txtEmitrAbgrClearance.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtEmitrAbgrClearance.Text = txtEmitrAbgrClearance.Text.Remove(0, 1) 'Remove first character
            End While

        Else ' if key pressed is not tab...

            Dim tabSelectionStart As Integer
            Dim tabLine As Integer
            Dim tabColumn As Integer

            tabSelectionStart = txtEmitrAbgrClearance.SelectionStart
            tabLine = txtEmitrAbgrClearance.GetLineFromCharIndex(tabSelectionStart)
            tabColumn = tabSelectionStart - txtEmitrAbgrClearance.GetFirstCharIndexFromLine(tabLine)


            If txtEmitrAbgrClearance.Text.Contains(".") Then intDecPtLoc = txtEmitrAbgrClearance.Text.IndexOf(".") Else intDecPtLoc = 0 : intNumberOfDecPt = 0
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = tabColumn Then intNumberOfDecPt = 0
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = tabColumn Then intNumberOfDecPt = 0
            e.IsInputKey = True 'Not sure why i need this.

        End If


    End Sub

    ''' <summary>
    ''' Same tab clean-up as the decimal fields, with an empty entry refilled from
    ''' strCurrentTxtBoxVal_Ns. Other keys are only marked as input keys and get no decimal-point
    ''' tracking.
    ''' </summary>
    Private Sub txtNumberofSpans_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtNumberOfSpans.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtNumberOfSpans.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtNumberOfSpans.Text = strCurrentTxtBoxVal_Ns
                Exit Sub
            End If

            If txtNumberOfSpans.Text(txtNumberOfSpans.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtNumberOfSpans.Text = txtNumberOfSpans.Text.Remove(txtNumberOfSpans.Text.Length - 1, 1) 'Remove last character
            End If

            If txtNumberOfSpans.Text.Length > 0 AndAlso txtNumberOfSpans.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtNumberOfSpans.Text = txtNumberOfSpans.Text.Remove(0, 1)
            End If

            While txtNumberOfSpans.Text.Length > 1 AndAlso txtNumberOfSpans.Text(0) = "0" 'remove all leading zero
                If txtNumberOfSpans.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtNumberOfSpans.Text = txtNumberOfSpans.Text.Remove(0, 1) 'Remove first character
            End While

        Else
            ' There is no point bookkeeping here, so intDecPtLoc and intNumberOfDecPt keep
            ' whatever the last decimal field left in them.
            e.IsInputKey = True 'Not sure why i need this.
        End If

    End Sub

    ''' <summary>
    ''' Same tab clean-up as the decimal fields, with an empty entry refilled from
    ''' strCurrentTxtBoxVal_L. Other keys are only marked as input keys.
    ''' </summary>
    Private Sub txtNumLinks_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtNumLinks.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtNumLinks.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtNumLinks.Text = strCurrentTxtBoxVal_L
                Exit Sub
            End If

            If txtNumLinks.Text(txtNumLinks.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtNumLinks.Text = txtNumLinks.Text.Remove(txtNumLinks.Text.Length - 1, 1) 'Remove last character
            End If

            If txtNumLinks.Text.Length > 0 AndAlso txtNumLinks.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtNumLinks.Text = txtNumLinks.Text.Remove(0, 1)
            End If

            While txtNumLinks.Text.Length > 1 AndAlso txtNumLinks.Text(0) = "0" 'remove all leading zero
                If txtNumLinks.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtNumLinks.Text = txtNumLinks.Text.Remove(0, 1) 'Remove first character
            End While

        Else
            e.IsInputKey = True 'Not sure why i need this.
        End If

    End Sub

    ''' <summary>
    ''' Same tab clean-up as the decimal fields, with an empty entry refilled from
    ''' strCurrentTxtBoxVal_N. Other keys are only marked as input keys.
    ''' </summary>
    Private Sub txtNumNodes_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtNumNodes.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab And e.Modifiers = Keys.Shift) Then  'If Tab key or shift-tab is pressed and no input= empty txtbox

            If txtNumNodes.Text = String.Empty Then 'Check if text box is empty, restore the last value if it is.
                txtNumNodes.Text = strCurrentTxtBoxVal_N
                Exit Sub
            End If

            If txtNumNodes.Text(txtNumNodes.Text.Length - 1) = "." Then ' e.g. user input W = "123."
                txtNumNodes.Text = txtNumNodes.Text.Remove(txtNumNodes.Text.Length - 1, 1) 'Remove last character
            End If

            If txtNumNodes.Text.Length > 0 AndAlso txtNumNodes.Text(0) = "." Then ' e.g.  user input w = ".123"
                txtNumNodes.Text = txtNumNodes.Text.Remove(0, 1)
            End If

            While txtNumNodes.Text.Length > 1 AndAlso txtNumNodes.Text(0) = "0" 'remove all leading zero
                If txtNumNodes.Text(1) = "." Then Exit While 'Need this to avoid infinite loop.
                txtNumNodes.Text = txtNumNodes.Text.Remove(0, 1) 'Remove first character
            End While

        Else
            e.IsInputKey = True 'Not sure why i need this.
        End If

    End Sub
#End Region
End Class

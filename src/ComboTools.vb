Module ComboTools

  Public Sub AutoComplete(ByVal cbo As ComboBox, ByVal e As KeyEventArgs)
    Dim strText As String
    Dim nFoundIndex As Integer
    Dim bFoundCompleteMatch As Boolean
    Dim strCurrentText As String

    If cbo.Text <> "" Then
      'to handle if someone presses the backspace key and to give them the option to remove letters from the text
      If e.KeyCode = Keys.Back Then cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)

      'exit these special characters,since if they pressed the combo currently wouldn't work unless you were careful
      'up,down, pageup, pagedown key press ratio rate combo box to move forward or backward, so we wouldn't want to mess with these values.
      'Home and End for text box editing.
      'shift is when you want to hold down shift to select multiple drag and drop
      If _
        e.KeyCode = Keys.Left _
        Or e.KeyCode = Keys.Right _
        Or e.KeyCode = Keys.Up _
        Or e.KeyCode = Keys.Down _
        Or e.KeyCode = Keys.PageUp _
        Or e.KeyCode = Keys.PageDown _
        Or e.KeyCode = Keys.Home _
        Or e.KeyCode = Keys.End _
        Or (e.KeyCode >= 0 And e.KeyCode < 8) _
        Or (e.KeyCode > 8 And e.KeyCode <= 31) _
      Then

        Return
        ' these ranges were used so that we don't include the delete or shift key
      End If

      'if we have a partial string searching for item
      Do
        strCurrentText = cbo.Text
        'this finds the index of the first item that has the search text in it
        nFoundIndex = cbo.FindString(strCurrentText)

        'get partial match
        If nFoundIndex > -1 Then
          'this returns the item whose .tostring method returns the same as the combobox displaynumber property,
          'this object is probably not a basedata object
          strText = CStr(cbo.Items(nFoundIndex).item(cbo.DisplayMember))

          'autocomplete with the new string
          cbo.SelectedIndex = nFoundIndex
          'set the start selection locationt at the end of the original search string
          cbo.SelectionStart = strCurrentText.Length()
          'set highlights so that all the text after the start, is not selected, so if I press delete it won't delete the rest of the item.
          cbo.SelectionLength = strText.Length() - strCurrentText.Length
          bFoundCompleteMatch = True
          'display partial match
        ElseIf strCurrentText.Length() = 1 Or strCurrentText.Length() = 0 Then
          If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0
          cbo.SelectionStart = 0
          cbo.SelectionLength = Len(cbo.Text)
          bFoundCompleteMatch = True
          'no match, delete last character and see if it matches
          'anything in the list
        Else
          cbo.SelectionStart = strCurrentText.Length() - 1
          cbo.SelectionLength = strCurrentText.Length() - 1
          cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)
        End If
      Loop Until bFoundCompleteMatch
    End If
  End Sub

End Module

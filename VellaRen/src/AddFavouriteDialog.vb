' Collects a description, command syntax, category and executions text for a favourite, then
' closes with OK once the entry is accepted. When globalEditingFavouriteIteM_ is False, the fields
' go to AddFavourite. When editing, the dialog closes with OK without calling it. On showing, it
' cancels itself if the favourites list is full.
Option Compare Text

Public Class AddFavouriteDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If Len(FavouriteDescriptionTextBox.Text) > 0 And Len(FavouriteSyntaxTextBox.Text) > 0 And AddFavouriteCategoryComboBox.SelectedIndex > -1 Then
            If globalEditingFavouriteIteM_ = False Then
                ' Description and syntax are trimmed here, and the category is passed as the
                ' selected item's text. Any result other than 1 keeps the dialog open.
                If AddFavourite(Trim(FavouriteDescriptionTextBox.Text), Trim(FavouriteSyntaxTextBox.Text), AddFavouriteCategoryComboBox.Items.Item(AddFavouriteCategoryComboBox.SelectedIndex).ToString, AddFavouriteExecutionsTextBox.Text) = 1 Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            ' Only the first missing field is reported and focused, checked in the order
            ' description, category, syntax.
            If Len(FavouriteDescriptionTextBox.Text) = 0 Then
                MsgBox("Please Provide a Description.")
                FavouriteDescriptionTextBox.Focus()
            ElseIf AddFavouriteCategoryComboBox.SelectedIndex = -1 Then
                MsgBox("Please Select a Category.")
                AddFavouriteCategoryComboBox.Focus()
            ElseIf Len(FavouriteSyntaxTextBox.Text) = 0 Then
                MsgBox("Please Provide the Command Syntax.")
                FavouriteSyntaxTextBox.Focus()
            End If
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddFavouriteDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' With a limit of 50 and 50 stored favourites, the dialog closes with Cancel before the
        ' user can type.
        If My.Settings.Favourites.Count >= My.Settings.MaximumFavouriteItems Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            MsgBox("The Maximum Number of Favourite Items has been Reached. Please Delete Some to Accomodate New Ones.")
        End If
        Me.FavouriteDescriptionTextBox.Focus()
    End Sub
End Class

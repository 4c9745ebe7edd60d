Option Compare Text
Option Strict Off
Option Explicit On

Public Class LoginForm1
    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click

        'Sanity check the username
        If UsernameTextBox.TextLength > 0 Then

            If InStr(UsernameTextBox.Text, "\", CompareMethod.Text) > 1 And InStr(UsernameTextBox.Text, "\", CompareMethod.Text) < Len(UsernameTextBox.Text) Then
                globalPromptWindowUseR_ = Trim(UsernameTextBox.Text)
            Else

                globalPromptWindowUseR_ = Trim(UsernameTextBox.Text)

            End If

        Else

            'The user has not provided a username so we can do nothing here.
            MsgBox("Please provide a user name")
            Exit Sub

        End If

        'Sanity check the password
        If PasswordTextBox.TextLength > 0 Then

            'the user has provided a password so we ned to copy it our of the normal string captured by the textbox object
            'and create a new stringbuilder object so we can securely erase the old password as its captured so fast that
            'in the extreme case the string could remain in the swapfile for seconds and be subject to attack
            'unless we overwrite it quick
            globalPromptWindowPassworD_.Clear()
            ' The password is copied into the protected store one character at a time after the
            ' store is cleared, so a shorter new password leaves nothing of the old one behind.
            For N = 0 To PasswordTextBox.TextLength - 1
                globalPromptWindowPassworD_.AppendChar(PasswordTextBox.Text.Chars(N))
            Next

        Else

            'The user has not provided a password so we can do nothing here.
            MsgBox("Please provide a password")
            ' The user name has already been stored by this point, and the previous password is
            ' kept because the store is cleared only when a password was typed.
            Exit Sub

        End If

        ' The dialog closes before the logon runs, and the boxes are emptied afterwards so the
        ' next opening starts blank.
        Me.Close()
        ProcessSecondaryLogon()
        UsernameTextBox.Text = ""
        PasswordTextBox.Text = ""

    End Sub
    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click

        'set flag so return can't be used to reopen dialog
        'this is backup code
        globalLoginFormEnterKeyDown_ = False

        Me.Close()

    End Sub
    ''' <summary>
    ''' Activated fires whenever the form regains focus, not only on first opening, so the flag is
    ''' set again each time.
    ''' </summary>
    Private Sub LoginForm1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        'when the form is first opened allow the enter key to operate on the logon form by setting this flag to true
        globalLoginFormEnterKeyDown_ = True

    End Sub
    Private Sub LoginForm1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        'When this dialog is opened put focus on the user ID textbox
        UsernameTextBox.Focus()

    End Sub
    Private Sub AlwaysDisplayCheckbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlwaysDisplayCheckbox.CheckedChanged

        'update peristant settings with the new settings
        My.Settings.DisplaySecondaryLogon = AlwaysDisplayCheckbox.Checked

    End Sub
End Class

' Records the user's choice in globalBrowseFilesOrFolderS_, 1 for files and 2 for folders, then
' closes.
Option Compare Text

Public Class BrowseSelectForm

    Private Sub Files_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Files_Button.Click
        globalBrowseFilesOrFolderS_ = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles Folder_Button, despite its name.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Folder_Button.Click
        globalBrowseFilesOrFolderS_ = 2
        Me.Close()
    End Sub
End Class

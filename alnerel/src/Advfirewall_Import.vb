' Builds the parameter list for the advfirewall import command. It holds a required, auto-quoted
' file name text box with a file-open browse dialog, followed by a help entry with the ? switch.
' The collection is flagged as the end of a branch and keeps data from all items, not only the
' selected one.
Imports System.IO

Module Advfirewall_Import
    Public Function InitializeAdvfirewallImportData() As MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        Dim myCmdCollection As New MyCommandItemCollection

        myCmdCollection.ExtractDataOfSelectedItemOnly = False
        myCmdCollection.IsEndOfBranch = True
        myCmdCollection.CurrentlySelectedItemIndex = -1

        Dim x As Integer = -1
        ' y starts at 4 and is incremented before each item, so File Name gets syntax position 5
        ' and Help gets 6.
        Dim y As Integer = 4

        ' Replaces the new item with the one returned by the shared initializer before any fields
        ' are set.
        myCmdItem = Functions.InitializeMyCommandItem()


        x += 1
        y += 1
        myCmdItem.Index = x
        myCmdItem.DisplayName = "File Name"
        myCmdItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        myCmdItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        myCmdItem.IsRequired = True
        myCmdItem.AutoQuote = True
        myCmdItem.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        myCmdItem.SyntaxPosition = y
        ReDim Preserve myCmdCollection.Item(x)
        myCmdCollection.Item(x) = myCmdItem




        '' help
        Dim myHelpItem As New MyCommandItem

        x += 1
        y += 1
        myHelpItem.Index = x
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "?"
        myHelpItem.ExecuteOnDBLClick = True
        myHelpItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        myHelpItem.SyntaxPosition = y
        ReDim Preserve myCmdCollection.Item(x)
        myCmdCollection.Item(x) = myHelpItem

        myCmdCollection.Count = x + 1

        Return myCmdCollection
    End Function
End Module

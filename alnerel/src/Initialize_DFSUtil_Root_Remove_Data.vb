Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module Initialize_DFSUtil_Root_Remove_Data
    ''' <summary>
    ''' Builds the end-of-branch options for removing a root: the namespace path input followed by
    ''' Help. It only reads the shared syntax counter, so there is no matching decrement here.
    ''' </summary>
    Public Function InitializeDFSUtilRootRemoveData() As MyCommandItemCollection
        Dim Co As New MyCommandItemCollection
        Dim Item As New MyCommandItem
        Dim i As Integer
        Dim InitialSyntaxPosition As Integer
        Co.ExtractDataOfSelectedItemOnly = False
        Co.IsEndOfBranch = True
        Co.CurrentlySelectedItemIndex = -1

        i = -1
        'Get the Syntax position for the item
        'The syntax Position is used to order the options in the commandline
        InitialSyntaxPosition = globalNextSyntaxPosition_

        'Get an instance of the item before setting its properties
        'Get Root and Root Share

        i += 1
        InitialSyntaxPosition += 1
        ReDim Preserve Co.Item(i)
        ' The shared switch item is copied in first, then its index, syntax position and required
        ' flag are overwritten to fit this list.
        Co.Item(i) = InitializeDFSUtilNamespaceUNCSharedSwitchData
        Co.Item(i).Index = i
        Co.Item(i).SyntaxPosition = InitialSyntaxPosition
        Co.Item(i).IsRequired = True

        'Get an instance of the Help item before setting its properties

        Dim HelpItem As New MyCommandItem

        i += 1
        InitialSyntaxPosition += 1
        HelpItem.Index = i
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = InitialSyntaxPosition
        ReDim Preserve Co.Item(i)
        Co.Item(i) = HelpItem
        ' i holds the last index, so the count is i + 1; here two items give a count of 2.
        Co.Count = i + 1

        'Return the completed item
        InitializeDFSUtilRootRemoveData = Co
    End Function

End Module

' Sets up the DSGET User list at sub-list 5 of sub-list 1 under
' ADCommandsVirtualListviewTrEE_.Item(parentIndeX_) as two entries, Single and Multiple, instead
' of a list of options. It writes each entry's fields straight into its array slot. Right after
' each one, it calls that entry's own initializer with the same parentIndeX_, so Single is set up
' before Multiple.
Imports alnerel.Declarations

Module DSGET_User_Declarations

    Public Function InitializeDSGETUser(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 2
        ' Unlike the Site and Subnet lists, this list sets ExtractDataOfSelectedItemOnly True and
        ' IsEndOfBranch False. That pairing goes with entries that each get their own initializer
        ' below.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "DGET User"

        'DSGET User
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item = New MyCommandItem( _
                                                                                                                                                   1) {}

        '==================================================================================
        ' First level
        '==================================================================================
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).DisplayName = "Single"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Index = 0
        ' Single and Multiple share SyntaxPosition 3, the same position the first option takes in
        ' the Site and Subnet lists.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SyntaxPosition = 3
        ' The initializer receives only parentIndeX_ and reaches its target through the shared
        ' tree. It runs after the array exists and slot 0's fields are set, and its return value
        ' is not used.
        DSGET_User_Single_Declarations.InitializeDSGETUserSingle(parentIndeX_)
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).DisplayName = "Multiple"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Index = 1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SyntaxPosition = 3
        DSGET_User_Multiple_Declarations.InitializeDSGETUserMultiple(parentIndeX_)
    End Function

End Module

''' <summary>
''' Builds the object-type level of the dsadd tree under sub-item 0 of the root entry at
''' parentIndeX_: it sizes a six-slot list, then names each slot (Computer, Contact, Group, OU,
''' Quota, User) and calls that type's initializer right after, so each one fills its own option
''' list. The ReDim runs before any slot is touched, because it would discard anything the per-type
''' initializers had already written.
''' </summary>
Module DSADD_Declarations


    Public Function InitializeDSADDData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection
            ' The Count of 6 matches the slots 0 to 5 created by the ReDim below.
            .Count = 6
            .ExtractDataOfSelectedItemOnly = True
            .IsEndOfBranch = False
            .CurrentlySelectedItemIndex = -1
        End With

        ReDim ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)


        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .DisplayName = "Computer"
            .Switch = "computer"
            ' All six object types share SyntaxPosition 2, one below the 3 at which the contact
            ' options start.
            .SyntaxPosition = 2
            .Index = 0
        End With

        DSADD_computer_Declarations_vb.InitializeDSADDComputer(parentIndeX_)

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .DisplayName = "Contact"
            .Switch = "contact"
            .SyntaxPosition = 2
            .Index = 1
        End With

        ' Fills the option list under slot 1, which InitializeDSADDContact reaches through the
        ' same sub-item 0 then sub-item 1 path.
        DSADD_Contact_declaratons.InitializeDSADDContact(parentIndeX_)

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .DisplayName = "Group"
            .Switch = "group"
            .SyntaxPosition = 2
            .Index = 2
        End With

        DSADD_Group_declarations.InitializeDSADDGroup(parentIndeX_)

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
            .DisplayName = "OU"
            ' OU is the only type with a FullName, and User below is the only one with a
            ' Description.
            .FullName = "Organizational Unit"
            .Switch = "ou"
            .SyntaxPosition = 2
            .Index = 3
        End With

        DSADD_OU_Declarations.InitializeDSADDOU(parentIndeX_)

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
            .DisplayName = "Quota"
            .Switch = "quota"
            .SyntaxPosition = 2
            .Index = 4
        End With

        DSADD_Quota_declarations.InitializeDSADDQuota(parentIndeX_)

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
            .DisplayName = "User"
            .Description = "Add a single user to the directory"
            .Switch = "user"
            .SyntaxPosition = 2
            .Index = 5
        End With

        DSADD_User_Declarations.InitializeDSADDUser(parentIndeX_)



    End Function

End Module

''' <summary>
''' Fills the argument level for the boot exemptions setting under the Dynamic Set Config branch of
''' the command tree, with a required Value text box and a Help item. The level is sized to two
''' slots before either item is written. It sits one step deeper in the tree than the Dynamic Delete
''' argument levels, and its first item takes syntax position 8 where theirs take 7.
''' </summary>
Module IPSecurity_Dynamic_Set_Config_BootExemptions


    Public Function InitializeNetshIPSecurityDynamicSetConfigBootExemptionsData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).SubCommandsCollection
            .Count = 2

            ' Upper bound 1 gives the two slots that Count promises.
            ReDim .Item(1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' ParentName names the Set Config command rather than boot exemptions itself.
            .ParentName = "Netsh IPSecurity Dynamic Set Config"
        End With

        '
        'Value
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Value"
            .Switch = "value="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Value is the only argument here, both required and auto-quoted; Help follows it at
            ' position 9.
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        '
        'Help
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With

    End Function

End Module

''' <summary>
''' Builds the two-entry menu for the volume subcommand, giving each entry its switch text, syntax
''' position 3 and the child collection from its matching initializer.
''' </summary>
Module FSUtil_Volume

    Function InitializeFSUtilVolumeData() As MyCommandItemCollection

        With InitializeFSUtilVolumeData

            ' Upper bound 1 gives two slots, matching Count; fields are set on the slots directly,
            ' which only works because the elements are structures.
            .Item = New MyCommandItem(1) {}
            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = "Dismount"
            .Item(0).Description = "Dismount a volume"
            .Item(0).Switch = "dismount"
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeFSUtilVolumeDismountData()

            .Item(1).DisplayName = "free Disk space"
            .Item(1).Description = "Query hard disk drive to determine the amount of free space on it"
            .Item(1).Switch = "diskfree"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeFSUtilVolumeDiskFreeSpaceData()

        End With

    End Function

End Module

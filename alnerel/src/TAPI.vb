Module TAPI
    ''' <summary>
    ''' Builds the telephony root list: four tools, each a command root. Only one tool can be picked
    ''' at a time, so ExtractDataOfSelectedItemOnly is true here.
    ''' </summary>
    Public Function InitializeTAPIData() As MyCommandItemCollection

        Dim CommandItemCollection As MyCommandItemCollection

        With CommandItemCollection
            'Whether the "ExtractDataOfSelectedItemOnly" property should be true or false
            '   is determined as follows:
            '   This property should be TRUE only if all the switches are mutually exclusive
            '   (i.e. if the user can select AT MOST 1 switch at a time).
            '   It should be false if the logic requires that ALL switches be parsed, even if
            '   selected simultaneously, OR if the parameter selected by the user requires
            '   additional values to be written out in the command line. In the latter case,
            '   this property should be false EVEN IF the switches are MUTUALLY EXCLUSIVE.
            '   If the parameters require additional values to be expressed in the command
            '   line, then the output will can only be produced by the logic of this component
            '   if the ExtractDataOfSelectedItemOnly property is placed in document parse
            '   mode (false).
            .ExtractDataOfSelectedItemOnly = True
            ' IsEndOfBranch is left unset here, while every list below that holds only plain
            ' options sets it true.
            .CurrentlySelectedItemIndex = -1
        End With

        Dim currentIndex As Integer = -1
        globalNextSyntaxPosition_ += 1
        With CommandItemCollection
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
            currentIndex += 1
            ' All four roots share one SyntaxPosition because they are alternatives. With 0 on
            ' entry, each root gets position 1, and the counter is set back to 1 before each
            ' subcommand list is built.
            globalNextSyntaxPosition_ = currentSyntaxPosition
            ReDim Preserve .Item(currentIndex)
            .Item(currentIndex).DisplayName = "TAPI config"
            .Item(currentIndex).FullName = "Create, remove, show, or register default 'Telephony Application Programming Interface' application directory partitions."
            .Item(currentIndex).SyntaxPosition = currentSyntaxPosition
            .Item(currentIndex).Switch = "Tapicfg"
            .Item(currentIndex).Index = currentIndex
            .Item(currentIndex).IsCommandRoot = True
            .Item(currentIndex).SubCommandsCollection = TAPIConfig.InitializeTAPIConfigData()

            currentIndex += 1
            ' Resetting here discards whatever InitializeTAPIConfigData left in the counter, so
            ' each sibling list starts from the same base.
            globalNextSyntaxPosition_ = currentSyntaxPosition
            ReDim Preserve .Item(currentIndex)
            .Item(currentIndex).DisplayName = "TCM setup"
            .Item(currentIndex).FullName = "Set up or disable the Telephony Application Programming Interface client"
            .Item(currentIndex).SyntaxPosition = currentSyntaxPosition
            .Item(currentIndex).Switch = "Tcmsetup"
            .Item(currentIndex).Index = currentIndex
            .Item(currentIndex).IsCommandRoot = True
            .Item(currentIndex).SubCommandsCollection = TcmSetup.InitializeTcmSetupData()

            currentIndex += 1
            globalNextSyntaxPosition_ = currentSyntaxPosition
            ReDim Preserve .Item(currentIndex)
            .Item(currentIndex).DisplayName = "Telephony"
            .Item(currentIndex).FullName = "Telephony Application Programming Interface Management console"
            .Item(currentIndex).SyntaxPosition = currentSyntaxPosition
            .Item(currentIndex).Switch = "Tapimgmt.msc"
            .Item(currentIndex).Index = currentIndex
            .Item(currentIndex).IsCommandRoot = True
            ' The console has no SubCommandsCollection. It is marked as a GUI tool run on double
            ' click instead.
            .Item(currentIndex).IsGUITool = True
            .Item(currentIndex).ExecuteOnDBLClick = True

            currentIndex += 1
            globalNextSyntaxPosition_ = currentSyntaxPosition
            ReDim Preserve .Item(currentIndex)
            .Item(currentIndex).DisplayName = "TAPI sec imprtr"
            .Item(currentIndex).FullName = "Telephony Application Programming Interface Security File Importer"
            .Item(currentIndex).SyntaxPosition = currentSyntaxPosition
            .Item(currentIndex).Switch = "Tsecimp"
            .Item(currentIndex).Index = currentIndex
            .Item(currentIndex).IsCommandRoot = True
            .Item(currentIndex).SubCommandsCollection = Tsecimp.InitializeTsecimpData()

            ' Four roots leave the last index at 3, so Count is 4.
            .Count = currentIndex + 1
        End With

        Return CommandItemCollection

    End Function

End Module

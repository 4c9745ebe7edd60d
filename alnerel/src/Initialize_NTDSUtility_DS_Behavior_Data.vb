''' <summary>
''' Builds the menu collection for the DS behavior level: a launch entry, two entries that open
''' nested collections, a listing command, Help and Quit. It raises the shared
''' globalNextSyntaxPosition_ by one for the whole build. The nested builders it calls, such as
''' InitializeNTDSUtilityDSBehaviorUnsecuredPasswordsData, therefore read the raised value as their
''' base and place their parameters one step deeper. It lowers the global again before returning, so
''' the caller gets back the value it passed in.
''' </summary>
Module Initialize_NTDSUtility_DS_Behavior_Data
    Function InitializeNTDSUtilityDSBehaviorData() As MyCommandItemCollection
        Dim output As New MyCommandItemCollection
        output.ExtractDataOfSelectedItemOnly = True
        ' Starts at -1, which matches no entry, because the Index values set below start at 0.
        output.CurrentlySelectedItemIndex = -1
        ' Starts at -1 so that each block's increment gives the index of the slot it fills, and
        ' the first block writes entry 0.
        Dim myCount As Integer = -1

        globalNextSyntaxPosition_ += 1 'increase our syntax position so that parameter displays indent
        myCount += 1
        ' ReDim Preserve adds one slot while keeping the entries already filled, so it must run
        ' before this slot's fields are set.
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = ">Launch->"
        output.Item(myCount).Switch = "Ds behavior"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).ExecuteOnDBLClick = True

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Unsecured pwds"
        output.Item(myCount).FullName = "Unsecured Passwords"
        output.Item(myCount).Description = "Modify AD DS/LDS Behavior to allow or deny password operations over unsecured connection."
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        ' The nested builder runs while the global is raised: with n on entry, every entry here
        ' gets n+1, and the nested Allow and Deny get n+2 and n+3.
        output.Item(myCount).SubCommandsCollection = InitializeNTDSUtilityDSBehaviorUnsecuredPasswordsData()

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Connections"
        output.Item(myCount).FullName = ""
        output.Item(myCount).Description = "Invoke the server connections submenu"
        output.Item(myCount).Switch = ""
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).SubCommandsCollection = InitializeNTDSUtilityConfigSettingsConnectionsData()

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "current behavior"
        output.Item(myCount).FullName = ""
        output.Item(myCount).Description = "List current AD DS/LDS Behavior"
        output.Item(myCount).Switch = "List current ds-behavior"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).ExecuteOnDBLClick = True

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Help"
        output.Item(myCount).Switch = "Help"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).ExecuteOnDBLClick = True

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "<-Quit<"
        output.Item(myCount).Switch = "Quit"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).ExecuteOnDBLClick = True

        ' Six entries leave myCount at 5, so Count becomes 6.
        output.Count = myCount + 1

        globalNextSyntaxPosition_ -= 1 'decrease our syntax position so that parameter displays indent

        Return output
    End Function
End Module

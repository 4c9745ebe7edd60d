''' <summary>
''' Builds the menu of set switches for the bitsadmin command tree. It holds nine items, and each
''' pairs a display name and description with its switch text and a SubCommandsCollection from the
''' matching Initialize...Data builder in the other set modules. All nine share SyntaxPosition 4,
''' the same start value the leaf builders use before they move the job field to 5 and their own
''' fields after it. The array grows by one slot per item, and Count is written once at the end.
''' </summary>
Module BitsAdmin_Set

    Public Function InitializeBitsAdminSetData() As MyCommandItemCollection

        ' With acts on the function's implicit return variable, so everything set in this block is
        ' what the function hands back at End Function.
        With InitializeBitsAdminSetData
            ' True at this level, where each item leads to its own SubCommandsCollection; the leaf
            ' collections built by the Initialize...Data calls below set it False instead.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 leaves no item selected when the collection is first built.
            .CurrentlySelectedItemIndex = -1
            ' myInd starts at -1 and is raised before each ReDim Preserve, so the first item lands
            ' in slot 0 and the array grows by exactly one slot per item while keeping the earlier
            ' ones.
            Dim myInd As Integer = -1
            ' Every switch in this menu gets this same position; the leaf builders also start
            ' their counter at 4 and raise it before the job field, giving 5.
            Dim mySyntaxPos As Integer = 4
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd).DisplayName = "Credentials"
            .Item(myInd).Description = "Add credentials to a job"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setcredentials"

            ' The nested collection is built immediately, so each call of this function also runs
            ' every leaf builder once.
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetCredentialsData()
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd).DisplayName = "Description"
            .Item(myInd).Description = "Set the description of the specified job"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setdescription"
            .Item(myInd).Index = myInd

            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetDescriptionData()
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd).DisplayName = "Display name"
            .Item(myInd).Description = "Set the display name of the specified job"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setdisplayname"
            .Item(myInd).Index = myInd

            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetDisplayNameData()
            myInd += 1
            ReDim Preserve .Item(myInd)

            .Item(myInd).DisplayName = "Min retry delay"
            .Item(myInd).Description = "Set the length of time, in seconds, that the service waits after encountering a transient error before retrying to transfer the file"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setminretrydelay"
            .Item(myInd).Index = myInd

            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetMinRetryDelayData()
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd).DisplayName = "No prog timeout"
            .Item(myInd).Description = "Set the length of time, in seconds, that the service tries to transfer the file after a transient error occurs"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setnoprogresstimeout"
            .Item(myInd).Index = myInd

            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetNoProgressTimeoutData()
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd).DisplayName = "Notify CMD line"
            .Item(myInd).Description = "Set the command-line command that will run when the job finishes transferring data or when a job enters a state"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setnotifycmdline"
            .Item(myInd).Index = myInd

            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetNotifyCMDLineData()
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd).DisplayName = "Notify flags"
            .Item(myInd).Description = "Set the event notification flags for the specified job"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setnotifyflags"
            .Item(myInd).Index = myInd

            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetNotifyFlagsData()
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd).DisplayName = "Priority"
            .Item(myInd).Description = "Set the priority of the specified job"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setpriority"
            .Item(myInd).Index = myInd

            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetPriorityData()
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd).DisplayName = "Proxy settings"
            .Item(myInd).Description = "Set the proxy settings for the specified job"

            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/setproxysettings"
            .Item(myInd).Index = myInd

            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetProxySettingsData()
            ' Nine items end with myInd at 8, so Count becomes 9; Count is kept by hand rather
            ' than read from the array, so it has to be raised whenever an item is added.
            .Count = myInd + 1
        End With
    End Function
End Module

Imports System.Runtime.InteropServices.Marshal

Module _Devcon_Reboot_Shared_Switch

    ''' <summary>
    ''' Fills shared slot 36 on the first call only and returns that entry on every call.
    ''' </summary>
    Public Function InitializeDevconRebootSharedSwitchData() As MyCommandItem
        Static TempReboot As Boolean
        Static firstEntry As Boolean = True


        '-r
        'Reboot after completing command. This is useful when it is automated, when rebooting is known to be safe, such as in RIP restore sequences.

        If firstEntry = True Then
            TempReboot = True
            firstEntry = False
        End If

        ' 36 is this switch's fixed slot in SharedItems, next to the machine switch at 35.
        ' SharedValuesGroupIndex repeats it.
        Const cnt As Integer = 36 ' --> pointer to the current item in the collection

        If TempReboot = True Then

            MyCommandItem.SharedItems.Item(cnt).Index = 0
            MyCommandItem.SharedItems.Item(cnt).DisplayName = "Reboot After Completing Command"
            MyCommandItem.SharedItems.Item(cnt).Switch = "-r"
            MyCommandItem.SharedItems.Item(cnt).SharedValuesGroupIndex = cnt
            MyCommandItem.SharedItems.Item(cnt).InputControlType = Declarations.InputControlTypeEnum.CheckBox
            MyCommandItem.SharedItems.Item(cnt).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            ' This is the same syntax position 2 that the Devcon help item uses.
            MyCommandItem.SharedItems.Item(cnt).SyntaxPosition = 2

            TempReboot = False
        End If

        Return MyCommandItem.SharedItems.Item(cnt)

    End Function
    
End Module

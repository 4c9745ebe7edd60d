Imports System.Runtime.InteropServices.Marshal

Module _Devcon_Machine_Shared_Switch


    Public Function InitializeDevconMachineSharedSwitchData() As MyCommandItem
        ' Statics keep their values across calls, so the fields below are written once per run.
        ' Later calls return the same slot unchanged.
        Static TempMachine As Boolean
        Static firstEntry As Boolean = True


        '-m  {computer name or IP address}
        ' Specifies the name or IP address of a remote computer. Devcon connects to and then manages the specified computer.

        If firstEntry = True Then
            TempMachine = True
            firstEntry = False
        End If

        ' 35 is this switch's fixed slot in SharedItems, and the reboot switch uses 36.
        ' SharedValuesGroupIndex is set to the same number.
        Const cnt As Integer = 35 ' --> pointer to the current item in the collection

        If TempMachine = True Then

            MyCommandItem.SharedItems.Item(cnt).Index = 0
            MyCommandItem.SharedItems.Item(cnt).DisplayName = "Machine"
            ' With ConcatenateTextValueToPrevText set, the typed machine name follows '-m:\\'
            ' directly.
            MyCommandItem.SharedItems.Item(cnt).Switch = "-m:\\"
            MyCommandItem.SharedItems.Item(cnt).SharedValuesGroupIndex = cnt
            MyCommandItem.SharedItems.Item(cnt).InputControlType = Declarations.InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(cnt).ConcatenateTextValueToPrevText = True
            MyCommandItem.SharedItems.Item(cnt).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            MyCommandItem.SharedItems.Item(cnt).SyntaxPosition = 3

            TempMachine = False
        End If

        Return MyCommandItem.SharedItems.Item(cnt)

    End Function
    
End Module

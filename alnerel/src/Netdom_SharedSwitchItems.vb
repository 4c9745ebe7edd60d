' Fills six slots, 13 to 18, of a table of shared switch items held on the MyCommandItem type
' itself, one slot per function. The slots are domain user, domain user's password, machine user,
' machine user's password, machine, and domain. Each function writes its slot only on its first
' call, guarded by a static flag that starts True and is then cleared. Every call returns the
' slot's current contents, so any caller gets the same definition. Within each slot, Index and
' SyntaxPosition are 0 and SharedValuesGroupIndex equals the slot number, tying the item back to
' its place in the table.
#Region "DomainUser_Password_Machine_MachineUser_MachinePassword_Domain Switches"
#Region "Shared DOMAIN SWITCH"
Friend Module _Netdom_Domain_Shared_Switch
    Function InitializeNetdomDomainSharedSwitchData() As MyCommandItem

        ' A Static local keeps its value between calls of this function, so the block below runs
        ' once. A True value here means the slot has not yet been filled.
        Static SharedItemsInitialized As Boolean = True
        ' Each function must use its own slot number. If two functions wrote the same index,
        ' whichever ran last would replace the other's definition.
        Dim SharedItemIndex As Integer = 18
        If SharedItemsInitialized = True Then

            With MyCommandItem.SharedItems.Item(SharedItemIndex)
                .Index = 0
                .DisplayName = "Domain"
                .Switch = "/domain:"
                .SharedValuesGroupIndex = SharedItemIndex
                .InputControlType = InputControlTypeEnum.TextBox

                ' The switch ends in a colon, and this concatenation flag is set on every
                ' colon-ending shared switch in this file. It is not set on the machine entry,
                ' which has no switch.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 0
            End With
            SharedItemsInitialized = False
        End If
        ' The slot is returned on every call, including after the first, so later calls see any
        ' change made to the shared table since it was filled.
        Return MyCommandItem.SharedItems.Item(SharedItemIndex)
    End Function
End Module
#End Region
#Region "Shared DOMAIN User's User Password SWITCH"
Friend Module _Netdom_DomainPassword_Shared_Switch
    Function InitializeNetdomDomainPasswordSharedSwitchData() As MyCommandItem

        Static SharedItemsInitialized As Boolean = True
        Dim SharedItemIndex As Integer = 14
        If SharedItemsInitialized = True Then


            With MyCommandItem.SharedItems.Item(SharedItemIndex)
                .Index = 0
                .DisplayName = "Domain User's Password"
                .Switch = "/passwordD:"
                ' The dependency rule names the user switch, pairing this password with the domain
                ' user slot filled by the function below.
                .DependencyPolicies = "/userD:^14~24"
                .SharedValuesGroupIndex = SharedItemIndex
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 0
            End With
            SharedItemsInitialized = False
        End If
        Return MyCommandItem.SharedItems.Item(SharedItemIndex)
    End Function
End Module
#End Region

#Region "Shared DOMAIN User SWITCH"
Friend Module _Netdom_DomainUser_Shared_Switch

    Function InitializeNetdomDomainUserSharedSwitchData() As MyCommandItem

        Static SharedItemsInitialized As Boolean = True
        Dim SharedItemIndex As Integer = 13
        If SharedItemsInitialized = True Then
            With MyCommandItem.SharedItems.Item(SharedItemIndex)
                .Index = 0
                .DisplayName = "Domain User"
                .Switch = "/UserD:"
                .SharedValuesGroupIndex = SharedItemIndex
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 0
            End With
            SharedItemsInitialized = False
        End If
        Return MyCommandItem.SharedItems.Item(SharedItemIndex)
    End Function
End Module
#End Region
#End Region

#Region "Machine_MachineUser_MachinePassword Switches"
#Region "Shared MACHINE SWITCH"
Friend Module _Netdom_Machine_Shared_Switch

    Function InitializeNetdomMachineSharedSwitchData() As MyCommandItem

        Static SharedItemsInitialized As Boolean = True
        Dim SharedItemIndex As Integer = 17
        If SharedItemsInitialized = True Then


            With MyCommandItem.SharedItems.Item(SharedItemIndex)
                .Index = 0
                .DisplayName = "Machine"
                .SharedValuesGroupIndex = SharedItemIndex
                .InputControlType = InputControlTypeEnum.TextBox
                ' The machine entry sets no switch text and no concatenation flag, and it is the
                ' only shared item here marked required.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 0
            End With
            SharedItemsInitialized = False
        End If
        Return MyCommandItem.SharedItems.Item(SharedItemIndex)
    End Function
End Module
#End Region
#Region "Shared Machine' User's User Password SWITCH"
Friend Module _Netdom_MachinePassword_Shared_Switch

    Function InitializeNetdomMachinePasswordSharedSwitchData() As MyCommandItem

        Static SharedItemsInitialized As Boolean = True
        Dim SharedItemIndex As Integer = 16
        If SharedItemsInitialized = True Then
            With MyCommandItem.SharedItems.Item(SharedItemIndex)
                .Index = 0
                .DisplayName = "Machine user's Password"
                .Switch = "/passwordO:"
                ' Mirrors the domain password slot: the rule names the machine user switch of slot
                ' 15, and the value is masked as a password.
                .DependencyPolicies = "/userO:^14~24"
                .SharedValuesGroupIndex = SharedItemIndex
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 0
            End With
            SharedItemsInitialized = False
        End If

        Return MyCommandItem.SharedItems.Item(SharedItemIndex)
    End Function
End Module
#End Region
#Region "Shared Machine SWITCH"
Friend Module _Netdom_MachineUser_Shared_Switch

    Function InitializeNetdomMachineUserSharedSwitchData() As MyCommandItem

        Static SharedItemsInitialized As Boolean = True
        Dim SharedItemIndex As Integer = 15
        If SharedItemsInitialized = True Then

            With MyCommandItem.SharedItems.Item(SharedItemIndex)
                .Index = 0
                .DisplayName = "Machine User"
                .Switch = "/UserO:"
                .SharedValuesGroupIndex = SharedItemIndex
                .InputControlType = InputControlTypeEnum.TextBox
                ' Like the domain user slot, the machine user entry offers the user picker for its
                ' value.
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 0
            End With
            SharedItemsInitialized = False
        End If
        Return MyCommandItem.SharedItems.Item(SharedItemIndex)
    End Function
End Module
#End Region
#End Region

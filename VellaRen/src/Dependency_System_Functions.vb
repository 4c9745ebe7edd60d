Option Compare Text
Option Explicit On

Imports alnerel

Module Dependency_System_Functions

    'this function returns whether the item (by its switch, its name or its switch and text value) appears in the policies string
    'as a subitem that is directly followed by the modifier character and preceded by a comma or the start of the string
    Function IsDependencyPolicySubitem(ByVal iteM_ As MyCommandItem, ByVal policY_ As String) As Boolean
        Dim policyItemIndex_ As Integer
        Dim policyItemSubitemIndex_ As Integer
        Dim s As String
        Dim iteMtextvaluE_ As String
        Dim iteMswitcH_ As String
        policyItemIndex_ = 0
        s = ""
        policyItemSubitemIndex_ = 1

        'update the item's actual value since we are gettinginto switch territory here
        If iteM_.InputControlType = InputControlTypeEnum.TextAndCheckBox Then
            If iteM_.IsChecked = True Then iteMtextvaluE_ = iteM_.CheckboxAndTextboxValue Else iteMtextvaluE_ = ""
        ElseIf iteM_.InputControlType = InputControlTypeEnum.TextAndComboBox Then
            iteMtextvaluE_ = iteM_.TextAndComboTextValue
        ElseIf iteM_.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Then
            iteMtextvaluE_ = iteM_.CheckAndComboTextValue
        Else
            iteMtextvaluE_ = iteM_.TextValue
        End If

        ' The textbox-only suffix applies only when the checked box has text. The combobox suffix
        ' applies only when a combo entry past index 0 is selected.
        If iteM_.InputControlType = InputControlTypeEnum.TextAndCheckBox And Len(iteMtextvaluE_) > 0 Then
            iteMswitcH_ = iteM_.Switch & iteM_.TextboxOnlySwitch
        ElseIf iteM_.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox And iteM_.ComboBoxItems.CurrentlySelected > 0 Then
            iteMswitcH_ = iteM_.Switch & iteM_.ComboboxOnlySwitch
        Else
            iteMswitcH_ = iteM_.Switch
        End If

        ' This builds the same switch-plus-value text that is matched in subitem pass 3. A space
        ' is inserted unless the value is concatenated to the switch.
        If iteM_.ConcatenateTextValueToPrevText Then iteMtextvaluE_ = iteMswitcH_ & iteMtextvaluE_ Else iteMtextvaluE_ = iteMswitcH_ & " " & iteMtextvaluE_
        '=================================================================================================================

        'search the policies string for the ITEM's switch, then its name, then its text value; if it is found directly followed by the modifier character
        'and preceded by a comma (or the start of the string) return true
        For policyItemSubitemIndex_ = 1 To 3
            policyItemIndex_ = 0
            Do
                ' Pass 1 runs only for a non-empty switch. Otherwise the index stays 0 and the Do
                ' loop ends at once. The same holds for pass 3 with an empty value.
                If Len(iteM_.Switch) > 0 And policyItemSubitemIndex_ = 1 Then
                    ' The search restarts after the previous hit, so later occurrences are tried
                    ' when an earlier one lacks the '^' or ',' framing.
                    policyItemIndex_ = InStr(policyItemIndex_ + 1, policY_, iteM_.Switch, CompareMethod.Text)
                    If policyItemIndex_ > 0 Then s = iteM_.Switch
                End If
                If policyItemSubitemIndex_ = 2 Then
                    policyItemIndex_ = InStr(policyItemIndex_ + 1, policY_, iteM_.DisplayName, CompareMethod.Text)
                    If policyItemIndex_ > 0 Then s = iteM_.DisplayName
                End If
                If policyItemSubitemIndex_ = 3 And Len(iteMtextvaluE_) > 0 Then
                    policyItemIndex_ = InStr(policyItemIndex_ + 1, policY_, iteMtextvaluE_, CompareMethod.Text)
                    If policyItemIndex_ > 0 Then s = iteMtextvaluE_
                End If
                If policyItemIndex_ > 0 Then
                    Dim prevchar_ As Boolean
                    Dim prependchar_ As Integer
                    Dim prependchar As Boolean = False
                    prevchar_ = False

                    ' policyItemIndex_ is 1-based, so policyItemIndex_ + Len(s) - 1 is the 0-based
                    ' index of the character just after the match. For example, a match of "-v" at
                    ' 3 in "a,-v^2" checks index 4, which is '^'.
                    If policY_.Substring((policyItemIndex_ + Len(s)) - 1, 1) = "^" Then prependchar = True
                    If prependchar Then
                        ' A value of 0 means the match starts the string. Otherwise prependchar_ -
                        ' 1 is the 0-based index of the character just before the match. For
                        ' example, in "a,-v^2" that is index 1, the ','.
                        prependchar_ = policyItemIndex_ - 1
                        If prependchar_ = Nothing Then
                            prevchar_ = True
                        Else
                            If policY_.Substring(prependchar_ - 1, 1) = "," Then prevchar_ = True
                        End If

                        If prevchar_ And prependchar Then
                            IsDependencyPolicySubitem = True
                            ' A hit needs '^' directly after it and ',' or the start of the string
                            ' directly before it. The function returns False if no pass finds one.
                            Exit For
                        End If
                    End If
                End If
            Loop While policyItemIndex_ > 0
        Next policyItemSubitemIndex_
    End Function

    ''' <summary>
    ''' Returns the number of '+'-separated subitems, which is the plus count plus one. For example,
    ''' "a+b+c" gives 3. An empty entry returns 0.
    ''' </summary>
    Function DependencyPolicyEntrySubItemCount(ByVal policyIteM_ As String) As Integer
        Dim count_ As Integer
        Dim plusindex_ As Integer
        If Len(policyIteM_) > 0 Then
            count_ = 0
            plusindex_ = 0
            Do
                plusindex_ = InStr(plusindex_ + 1, policyIteM_, "+", CompareMethod.Text)
                count_ = count_ + 1
            Loop While plusindex_ <> Nothing
            DependencyPolicyEntrySubItemCount = count_
        End If
    End Function

    ''' <summary>
    ''' Policies are comma-separated entries of the form subitems^codes~codes. The codes after '^'
    ''' apply when all subitems match, and those after '~' apply otherwise. If an index is given,
    ''' only policies referring to that item are processed.
    ''' </summary>
    Public Function ProcessSwitchDependencies(Optional ByVal itemIndeX_ As Integer = -1) As FunctionReturnStruct
        ' Static depth counter shared by all calls. It is raised around each recursive call.
        Static recursioniteration_ As Integer
        Dim itemsdisablemodificationS_ As String
        Dim x As Integer
        Dim y As Integer
        Dim i_ As Integer
        Dim policyItemsIndex_ As Integer
        Dim count_ As Integer
        Dim policy_ As String
        Dim policySystemEntrY_ As String
        Dim policyItemSubItemSwitch_ As String
        Dim policyItemSubItemSwitchID_ As String
        Dim policyItemSwitchAndText_ As String
        Dim countertrueifpositive_ As Integer
        Dim subitemsetarraysuccess_ As Boolean
        Dim switchitem_ As MyCommandItem
        Dim iteMswitch_ As String
        Dim iteMtextvaluE_ As String
        Dim isdependent_ As Boolean
        Dim dependentmodifieD_ As Boolean
        Dim policyitem_ As MyCommandItem
        Dim dependentitem_ As MyCommandItem
        Dim isstaticallydisabled_ As Boolean
        Dim isstaticallyrequired_ As Boolean
        Dim modifieditemalreadydisableD_ As Boolean
        Dim policyprocessError_ As Boolean
        Dim caretPositioN_ As Integer
        Dim tildePositioN_ As Integer
        Dim satisfiedCodesEnD_ As Integer
        If My.Settings.DependencySystemEnabled Then
            policyItemsIndex_ = 1
            subitemsetarraysuccess_ = False
            itemsdisablemodificationS_ = ""
            policyitem_ = Nothing
            dependentitem_ = Nothing
            ' The flag is Static, so a disable found during recursion survives until the outermost
            ' call reads it.
            Static globalCurrentlySelectedItemWasDisabled_ As Integer = 0

            'if an item index is passed in, only the policies that refer to that item are processed
            If itemIndeX_ <> -1 Then policyitem_ = globalCurrentMyCommandItemsBrancH_.Item(itemIndeX_)
            For policyItemsIndex_ = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1
                If Len(globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).DependencyPolicies) > 0 Then
                    dependentitem_ = globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_)
                    policy_ = dependentitem_.DependencyPolicies
                    y = 1
                    Do
                        'skip the policies that don't refer to the item that was passed in
                        If itemIndeX_ <> -1 Then
                            isdependent_ = False

                            ' InStr reports a match for an empty search string. Without a GUID,
                            ' every policy would count as referring to this item.
                            If policyitem_.GUID = Nothing Then
                                policyitem_.GUID = "0000-000000"
                            End If

                            If (InStr(policy_, policyitem_.DisplayName, CompareMethod.Text) > 0 Or (InStr(policy_, policyitem_.Switch, CompareMethod.Text) > 0 And Len(policyitem_.Switch) > 0) Or InStr(policy_, policyitem_.GUID, CompareMethod.Text) > 0) Then
                                isdependent_ = True
                            Else
                                ' Items with control type 5 or 4 count as referred to by every
                                ' policy. Their changes always re-evaluate all policies.
                                If policyitem_.InputControlType = InputControlTypeEnum.TextAndComboBox Or policyitem_.InputControlType = InputControlTypeEnum.ComboBox Then isdependent_ = True
                            End If

                            ' policy_ is the same on every pass, so a non-matching item skips all
                            ' of this dependent item's entries.
                            If isdependent_ = False Then Exit Do
                        End If

                        policySystemEntrY_ = GetCharacterSeparatedValue(",", policy_, y, 0, 0)
                        If Len(policySystemEntrY_) > 0 Then count_ = DependencyPolicyEntrySubItemCount(policySystemEntrY_)

                        'parse out each policy item contained in the policies string
                        i_ = 1
                        subitemsetarraysuccess_ = False
                        If Len(policySystemEntrY_) <= 0 Then Exit Do
                        Do
                            policyItemSwitchAndText_ = GetCharacterSeparatedValue("+", policySystemEntrY_, i_, 0, InStr(policySystemEntrY_, "^", CompareMethod.Text) - 1)
                            policyItemSubItemSwitch_ = GetPolicyItemSubItemSwitch(policyItemSwitchAndText_)
                            policyItemSubItemSwitchID_ = GetPolicyItemSubItemSwitchID(policyItemSwitchAndText_)
                            ' A subitem with neither a switch nor an ID ends the entry's subitem
                            ' list.
                            If Not (Len(policyItemSubItemSwitch_) > 0 Or Len(policyItemSubItemSwitchID_) > 0) Then Exit Do

                            For x = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1
                                switchitem_ = globalCurrentMyCommandItemsBrancH_.Item(x)
                                If switchitem_.InputControlType = InputControlTypeEnum.TextAndCheckBox Then
                                    If switchitem_.IsChecked Then iteMtextvaluE_ = switchitem_.CheckboxAndTextboxValue & switchitem_.TextValueAppendage Else iteMtextvaluE_ = ""
                                ElseIf switchitem_.InputControlType = InputControlTypeEnum.TextAndComboBox Then
                                    iteMtextvaluE_ = switchitem_.TextAndComboTextValue & switchitem_.TextValueAppendage
                                ElseIf switchitem_.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Then
                                    iteMtextvaluE_ = switchitem_.CheckAndComboTextValue
                                Else
                                    iteMtextvaluE_ = switchitem_.TextValue & switchitem_.TextValueAppendage
                                End If

                                If switchitem_.InputControlType = InputControlTypeEnum.TextAndCheckBox And Len(iteMtextvaluE_) > 0 Then
                                    iteMswitch_ = switchitem_.Switch & switchitem_.TextboxOnlySwitch
                                ElseIf switchitem_.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox And switchitem_.ComboBoxItems.CurrentlySelected > 0 Then
                                    iteMswitch_ = switchitem_.Switch & switchitem_.ComboboxOnlySwitch
                                Else
                                    iteMswitch_ = switchitem_.Switch
                                End If

                                If switchitem_.ConcatenateTextValueToPrevText Then iteMtextvaluE_ = iteMswitch_ & iteMtextvaluE_ Else iteMtextvaluE_ = iteMswitch_ & " " & iteMtextvaluE_

                                ' With Option Compare Text these = comparisons ignore case. A
                                ' subitem matches by name, switch or trimmed switch-plus-value, or
                                ' by GUID when it carries only an ID. If an ID is given, the GUID
                                ' must match too. The item must also be set and checked in the
                                ' listview, not disabled, and must not list the dependent item's
                                ' name or switch in its exclusion list.
                                If ((switchitem_.DisplayName = policyItemSubItemSwitch_ Or switchitem_.Switch = policyItemSubItemSwitch_ Or policyItemSubItemSwitch_ = Trim(iteMtextvaluE_)) And Len(policyItemSubItemSwitch_) > 0 Or Len(policyItemSubItemSwitchID_) > 0 And switchitem_.GUID = policyItemSubItemSwitchID_ And Len(policyItemSubItemSwitch_) = 0) AndAlso (Len(policyItemSubItemSwitchID_) > 0 And switchitem_.GUID = policyItemSubItemSwitchID_ Or Len(policyItemSubItemSwitchID_) = 0) AndAlso (ListviewItemIsSet(switchitem_) And switchitem_.IsCheckedInListview And Not switchitem_.IsDisabled) AndAlso (StringIsNotInCharacterSeparatedValue(dependentitem_.DisplayName, ",", switchitem_.DependentExclusionList) And StringIsNotInCharacterSeparatedValue(dependentitem_.Switch, ",", switchitem_.DependentExclusionList)) Then
                                    countertrueifpositive_ = countertrueifpositive_ + 1
                                    ' Each subitem is counted at most once, so the count can equal
                                    ' count_ only when every subitem found a match.
                                    Exit For
                                End If
                            Next
                            i_ = i_ + 1
                        Loop

                        'if all the subitems of this policy entry are satisfied use the modifications after the '^', otherwise the ones after the '~'
                        If countertrueifpositive_ = count_ Then
                            caretPositioN_ = InStr(policySystemEntrY_, "^", CompareMethod.Text)
                            satisfiedCodesEnD_ = InStr(policySystemEntrY_, "~", CompareMethod.Text)
                            If satisfiedCodesEnD_ = 0 Then satisfiedCodesEnD_ = Len(policySystemEntrY_) + 1
                            ' caretPositioN_ is the 1-based position of '^', which as a 0-based Substring
                            ' start is the first character after it. The length satisfiedCodesEnD_ - caretPositioN_ - 1
                            ' covers everything up to the '~'. For example, in "a+b^2~1" caretPositioN_ = 4
                            ' and satisfiedCodesEnD_ = 6, giving "2". An entry without '~' takes satisfiedCodesEnD_ as one past
                            ' its end, so everything after the '^' is used.
                            If InStr(itemsdisablemodificationS_, policySystemEntrY_.Substring(caretPositioN_, satisfiedCodesEnD_ - caretPositioN_ - 1), CompareMethod.Text) = 0 Then
                                itemsdisablemodificationS_ = itemsdisablemodificationS_ & policySystemEntrY_.Substring(caretPositioN_, satisfiedCodesEnD_ - caretPositioN_ - 1)
                            End If
                        Else
                            tildePositioN_ = InStr(policySystemEntrY_, "~", CompareMethod.Text)
                            ' tildePositioN_ is the 1-based position of '~', so Substring(tildePositioN_) is the text
                            ' after it. For example, "a+b^2~1" gives "1". Codes already collected
                            ' are not appended again.
                            If tildePositioN_ > 0 AndAlso InStr(itemsdisablemodificationS_, policySystemEntrY_.Substring(tildePositioN_), CompareMethod.Text) = 0 Then
                                itemsdisablemodificationS_ = itemsdisablemodificationS_ & policySystemEntrY_.Substring(tildePositioN_)
                            End If
                        End If

                        y = y + 1

                        'Reset the count variable in the event that there's another dependency policy for this item
                        countertrueifpositive_ = 0
                    Loop
                    '========================================================================================
                    'now that we know which modifications apply to this item, apply them
                    If Len(itemsdisablemodificationS_) > 0 Then
                        isstaticallydisabled_ = False
                        isstaticallyrequired_ = False
                        modifieditemalreadydisableD_ = False
                        policyprocessError_ = False
                        isstaticallydisabled_ = globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsDisabled
                        isstaticallyrequired_ = globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsRequired
                        ' Initial states are recorded only once, the first time any modification
                        ' applies. Later '0' codes restore to that snapshot.
                        If globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).InitialValues.InitialValuesSet = False Then
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).InitialValues.IsDisabled = globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsDisabled
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).InitialValues.IsRequired = globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsRequired
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).InitialValues.InitialValuesSet = True
                        End If

                        'a '0' modification restores the item's initial disabled and required states
                        If InStr(itemsdisablemodificationS_, "0", CompareMethod.Text) > 0 And globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).InitialValues.InitialValuesSet Then
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsDisabled = globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).InitialValues.IsDisabled
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsRequired = globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).InitialValues.IsRequired
                        End If

                        ' The order of these checks decides conflicts. '0' restores first, then
                        ' '2' disables and '1' enables. So when both '1' and '2' apply, the item
                        ' ends enabled. Likewise '3' runs after '4', so required wins.
                        If InStr(itemsdisablemodificationS_, "2", CompareMethod.Text) > 0 Then
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsDisabled = True
                        End If
                        If InStr(itemsdisablemodificationS_, "1", CompareMethod.Text) > 0 Then
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsDisabled = False
                        End If
                        If InStr(itemsdisablemodificationS_, "4", CompareMethod.Text) > 0 Then
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsRequired = False
                        End If
                        If InStr(itemsdisablemodificationS_, "3", CompareMethod.Text) > 0 Then
                            globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsRequired = True
                        End If
                        ' A change in the disabled state recurses with this item's index, so that
                        ' policies naming this item are re-evaluated. A change in the required
                        ' state only marks the result and does not recurse. A chain of changes
                        ' deeper than the branch has items is policies flipping each other in a
                        ' cycle, so the recursion stops there.
                        If isstaticallydisabled_ <> globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsDisabled Then modifieditemalreadydisableD_ = True
                        If isstaticallyrequired_ <> globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).IsRequired Then policyprocessError_ = True
                        If modifieditemalreadydisableD_ = True Then
                            dependentmodifieD_ = True
                            recursioniteration_ = recursioniteration_ + 1
                            If recursioniteration_ <= globalCurrentMyCommandItemsBrancH_.Count Then ProcessSwitchDependencies(policyItemsIndex_)
                            recursioniteration_ = recursioniteration_ - 1
                            globalProcessItemsColorS_ = True
                        End If
                        If policyprocessError_ Then dependentmodifieD_ = True
                        ' Value1 becomes 1 only when the currently selected item's disabled state
                        ' changed.
                        If globalCurrentMyCommandItemsBrancH_.Item(policyItemsIndex_).Index = globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex And modifieditemalreadydisableD_ Then
                            globalCurrentlySelectedItemWasDisabled_ = 1
                        End If
                    End If

                    ' Collected codes apply only to the current dependent item and must not carry
                    ' into the next one.
                    itemsdisablemodificationS_ = ""
                End If
            Next
            ' Only the outermost call, at depth 0, reports results and clears the static flag.
            ' Nested calls leave it set for the outer call.
            If recursioniteration_ = Nothing Then
                ProcessSwitchDependencies.Value1 = globalCurrentlySelectedItemWasDisabled_
                globalCurrentlySelectedItemWasDisabled_ = Nothing

                If dependentmodifieD_ Then
                    ' Value2 stays 0 when called from the listview expose-and-populate path, even
                    ' if something changed.
                    If globalCallFromExposeAndPopulateNextListvieW_ = False Then ProcessSwitchDependencies.Value2 = 1
                End If
            End If
        Else

            'added with version 1.0.6169.31163 -- need to revert all the dependency flags
            'but can't do so until the dependency system is totatlly disabled -- so put it here.
            For x = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1
                ' Items whose initial states were recorded get their required and disabled flags
                ' restored to those initial states.
                If globalCurrentMyCommandItemsBrancH_.Item(x).InitialValues.InitialValuesSet Then
                    globalCurrentMyCommandItemsBrancH_.Item(x).IsRequired = globalCurrentMyCommandItemsBrancH_.Item(x).InitialValues.IsRequired
                    globalCurrentMyCommandItemsBrancH_.Item(x).IsDisabled = globalCurrentMyCommandItemsBrancH_.Item(x).InitialValues.IsDisabled
                End If
            Next
        End If
    End Function

    'this function returns the policy item's switch or text value
    Function GetPolicyItemSubItemSwitch(ByVal policyIteM_ As String) As String
        Dim linkcharacterindex_ As Integer
        GetPolicyItemSubItemSwitch = ""
        If Len(policyIteM_) > 0 Then
            linkcharacterindex_ = InStr(policyIteM_, "{", CompareMethod.Text)
            If linkcharacterindex_ > Nothing Then
                ' Returns the text before '{', or the whole string when there is none. For
                ' example, "-v{AB}" gives "-v", and "{AB}" gives "".
                GetPolicyItemSubItemSwitch = Mid(policyIteM_, 1, linkcharacterindex_ - 1)
            Else
                GetPolicyItemSubItemSwitch = policyIteM_
            End If
        End If
    End Function

    'this function returns the policy item's switch id or name (depending how it appears in the policies' string of switches and switch criteria)
    Function GetPolicyItemSubItemSwitchID(ByVal policyIteM_ As String) As String
        Dim linkcharacterindex_ As Integer
        GetPolicyItemSubItemSwitchID = ""
        If Len(policyIteM_) > 0 Then
            Dim x As Integer
            linkcharacterindex_ = InStr(policyIteM_, "{", CompareMethod.Text)
            If linkcharacterindex_ > Nothing Then
                ' When '{' comes first, the first and last characters are dropped. For example,
                ' "{AB}" gives "AB". Otherwise the text between '{' and the first '}' is returned,
                ' so "-v{AB}" gives "AB". Without '{' the result is "".
                If linkcharacterindex_ = 1 Then
                    GetPolicyItemSubItemSwitchID = Mid(policyIteM_, 2, Len(policyIteM_) - 2)
                Else
                    x = InStr(policyIteM_, "}", CompareMethod.Text)
                    GetPolicyItemSubItemSwitchID = Mid(policyIteM_, linkcharacterindex_ + 1, x - linkcharacterindex_ - 1)
                End If
            End If
        End If
    End Function
End Module

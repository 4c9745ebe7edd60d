' Searches a nested command tree for a set of search words and fills a shared result store with
' match statistics. For each command it scans the display name plus switch, the full name, the
' description and the combo-box item names, after stripping common words, and counts full and
' partial hits of every search word and of its comma-separated suggested words. Matches inside a
' collection that is not an end of branch produce an entry for the command itself, while matches
' inside an end-of-branch collection are merged into one entry for the owning parent. Static
' arrays indexed by recursion depth carry the menu path, tree indexes and ancestor counts, so each
' level fills its slot before recursing and clears it afterwards. Text compare mode makes the
' string equality tests below case-insensitive, matching the vbTextCompare passed to every InStr
' call.
Option Compare Text

Partial Module Core_Functions

    ''' <summary>
    ''' Walks commandCollectioN_ and, recursively, every submenu, appending or updating entries in
    ''' the ByRef resultStorE_. commandCollectionParenT_ is the command that owns the collection;
    ''' merged end-of-branch entries take their description from it. MyCommandCollectionTreeIndeX_
    ''' is read only when level_ is 0, where it becomes slot 0 of every recorded index path, so
    ''' recursive calls leave it at its default. searchWordS_.Item and searchWordS_.SuggestedWords
    ''' are indexed with the same word index, so SuggestedWords must have at least as many elements
    ''' as Item.
    ''' </summary>
    Public Function RecursiveCommandTreeSearcher(ByRef searchWordS_ As VellaRen.Declarations.SearchWordCollection, ByRef commandCollectioN_ As alnerel.MyCommandItemCollection, ByRef resultStorE_ As VellaRen.Declarations.SearchResultCollection, ByRef commandCollectionParenT_ As alnerel.MyCommandItem, Optional ByVal MyCommandCollectionTreeIndeX_ As Integer = -1) As String

        ' Holds the text currently being searched, after stop words are removed; it is overwritten
        ' for each of the three name passes and then for the combo-box text.
        Dim partialWordS_ As String = ""
        Dim comBiNeD_TexT_ As String
        Dim instancesOfFullWords As Integer = 0
        Dim instancesOfPartialWords As Integer = 0 'number of each instances of a partial and full word
        Dim numberOfSuggestedWordsFoundInDisplayNamesAndDescription As Integer = 0
        Dim numberOfPartialSuggestedWordsFoudInNamesAndDescription As Integer = 0
        ' Space-separated list handed to DeleteWordsInString for all four texts searched per
        ' command, so adding a word here removes it from every match count.
        Dim nonAsciCharactersToDelete_ As String = " i do is a an and in on with at for to the or if it of be that so can will not when where which how what however nevertheless neither nor but after while because unless since whether" 'any word you don't want to search
        Dim totalInstancesOfFullWordsFoundInNamesAndDescription As Integer = 0
        Dim totalInstancesOfPartialWordsFoundInNamesAndDescription As Integer = 0 'number of partial word instances in display name & description
        Dim instancesOfFullWordsFoundInComboboxItemOfChildren As Integer = 0
        Dim instancesOfWordsFoundInComboboxItemOfChildren As Integer = 0
        Dim instancesOfSuggesteWordsFoundInDisplayNamesAndDescription As Integer = 0
        Dim totalInstancesOfPartialSuggestedWordsFoundInDisplayNamesAndDescription As Integer = 0
        Dim instancesOfFullSuggestedWordsFoundInComboboxItemOfChildren As Integer = 0
        Dim instancesOfPartialSuggestedWordsFoundInComboboxItemOfChildren As Integer = 0
        ' The sentence and adjacency maxima are kept across the three text passes of one command
        ' and reset to 0 before the next command.
        Dim highestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription As Integer = 0
        Dim highestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription As Integer
        Dim numberOfFullWordsFoudInNamesAndDescription As Integer
        Dim numberOfPartialWordsFoudInNamesAndDescription As Integer
        ' Words are stored padded as " word " and looked up in that padded form, so after adding
        ' "file" and "open" the string is " file  open ", and a later lookup of " files " does not
        ' falsely match " file ".
        Dim allMatchingFullWordsString As String = ""
        Dim allMatchingPartialWordsString As String = ""
        ' Unlike the allMatching strings, these four lists and the combo lists below are never
        ' cleared inside the command loop, so they collect distinct words across all siblings of
        ' an end-of-branch collection for its single merged entry.
        Dim listOfFullWordsFoundInDisplayNamesAndDescription As String = ""
        Dim listOfPartialWordsFoundInDisplayNamesAndDescription As String = ""
        Dim fullWordsFoundInComboboxItemOfChildren_ As String = ""
        Dim partialWordsFoundInComboboxItemOfChildren_ As String = ""
        Dim fullSuggestedWordsFoundInDisplayNamesAndDescription_ As String = ""
        Dim partialSuggestedWordsFoundInDisplayNamesAndDescription_ As String = ""
        Dim listOfFullSuggestedWordsFoundInDisplayNamesAndDescription_ As String = ""
        Dim listOfPartialSuggestedWordsFoundInDisplayNamesAndDescription_ As String = ""
        Dim fullSuggestedWordsFoundInComboboxItemOfChildren_ As String = ""
        Dim partialSuggestedWordsFoundInComboboxItemOfChildren_ As String = ""

        ' Static, so one value is shared by the whole recursion: it is the depth of the collection
        ' being walked, 0 at the top call, raised before each recursive call and lowered after it
        ' returns.
        Static level_ As Integer = 0
        ' Menu path by depth; slot k holds the display name of the ancestor at depth k, which
        ' limits the walk to six nested submenu levels.
        Static arrayOflevel_command_(5) As String
        ' Index path with seven slots: slot 0 is the tree index from the top call and slot k+1 is
        ' the Index of the command at depth k, while unused slots stay -1.
        Static arreY_indeX() As Integer = {-1, -1, -1, -1, -1, -1, -1}
        ' Each slot k holds the counts of the ancestor at depth k. Slots are zeroed again once
        ' recursion below them returns, so while level_ is n only slots 0 to n-1 can be non-zero.
        Static arrayOfNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors_(5) As Integer
        Static arrayOfTotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors_(5) As Integer
        Static arrayOfNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors_(5) As Integer
        Static arrayOfTotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors_(5) As Integer
        Static breaK_ As Boolean

        Dim myStringMid_ As String = ""
        Dim indexCommand_ As Integer
        Dim numberOfWordsFound_ As Integer
        Dim sugestedSearchTokeN_ As Integer
        Dim partialSuggestedWordS_ As String
        Dim comboSuggestedSearchTokeN_ As Integer
        Dim comboSuggestedWordS_ As String
        Dim addTolist_ As Boolean
        Dim leveLcommandName As String

        'goes through the commands individually

        If level_ = 0 Then
            ' Only the top call sets the root slot, and every recursive call inherits it through
            ' the static array.
            arreY_indeX(0) = MyCommandCollectionTreeIndeX_
        End If

        ' Sizes the found flags to the number of search words and resets them; they are cleared
        ' again for each command, so they only ever describe the current one.
        ReDim searchWordS_.ItemIsFound(searchWordS_.Item.Length - 1)
        ' Pumps pending window messages once per call, before the loop that polls the global
        ' cancel flag.
        My.Application.DoEvents()

        For commandIndex_ As Integer = 0 To commandCollectioN_.Count - 1

            ' On cancel the store is marked empty by setting Count to 0 (the Item array keeps its
            ' size) and only this level's loop stops; an enclosing level sees the flag again at
            ' its next command.
            If globalCancelCommandSearcH_ = True Then
                resultStorE_.Count = 0
                Exit For

            End If

            ' InStr loops start searching at indexCommand_ + 1, so it is reset to 0 so that each
            ' command is searched from its first character.
            instancesOfFullWords = 0
            indexCommand_ = 0

            For foundIndex_ As Integer = 0 To searchWordS_.ItemIsFound.Length - 1
                searchWordS_.ItemIsFound(foundIndex_) = False
            Next

            Dim searchToken_ As Integer
            searchToken_ = 1
            ' Three passes over the same command: 1 is display name plus switch, 2 is full name, 3
            ' is description.
            Do

                Select Case searchToken_

                    Case 1
                        partialWordS_ = General_Functions.DeleteWordsInString(nonAsciCharactersToDelete_, commandCollectioN_.Item(commandIndex_).DisplayName & " " & commandCollectioN_.Item(commandIndex_).Switch, True)

                    Case 2
                        partialWordS_ = General_Functions.DeleteWordsInString(nonAsciCharactersToDelete_, commandCollectioN_.Item(commandIndex_).FullName, True)

                    Case 3
                        partialWordS_ = General_Functions.DeleteWordsInString(nonAsciCharactersToDelete_, commandCollectioN_.Item(commandIndex_).Description, True)

                End Select

                ' An empty text skips the word scan and the adjacency check for this pass but
                ' still advances to the next pass.
                If Len(partialWordS_) > 0 Then
                    For wordIndex_ As Integer = 0 To searchWordS_.Item.Length - 1

                        ' Finds every occurrence by restarting one past the last hit. For "file"
                        ' in "file files" InStr from 1 gives 1, from 2 gives 6, and from 7 gives
                        ' 0, which ends the loop after two hits and leaves indexCommand_ at 0 for
                        ' the next loop.
                        Do
                            indexCommand_ = indexCommand_ + 1
                            indexCommand_ = InStr(indexCommand_, partialWordS_, searchWordS_.Item(wordIndex_), vbTextCompare)
                            ' Finds word in string and returns index of letter in string where it starts.

                            If indexCommand_ > 0 Then
                                myStringMid_ = General_Functions.GetSubStringAroundPositionInString(partialWordS_, indexCommand_)
                                ' A hit is full when the text GetSubStringAroundPositionInString
                                ' returns for that position equals the search word, compared
                                ' case-insensitively; any other hit counts as partial.
                                If myStringMid_ = searchWordS_.Item(wordIndex_) = True Then
                                    instancesOfFullWords = instancesOfFullWords + 1
                                Else
                                    instancesOfPartialWords = instancesOfPartialWords + 1
                                End If

                            End If
                        Loop Until indexCommand_ = 0

                        'suggested words
                        If Len(searchWordS_.SuggestedWords(wordIndex_)) > 0 Then
                            sugestedSearchTokeN_ = 1
                            Do

                                ' Takes suggestion tokens 1, 2, 3 and so on from the
                                ' comma-separated SuggestedWords entry until the call returns an
                                ' empty string, which ends the outer loop.
                                partialSuggestedWordS_ = General_Functions.GetCharacterSeparatedValue(",", searchWordS_.SuggestedWords(wordIndex_), sugestedSearchTokeN_, 0, 0)

                                If Len(partialSuggestedWordS_) > 0 Then
                                    Do

                                        ' indexCommand_ is 0 here because the preceding InStr loop
                                        ' only exits on 0, so every suggestion is searched from
                                        ' the start of the text.
                                        indexCommand_ = indexCommand_ + 1
                                        indexCommand_ = InStr(indexCommand_, partialWordS_, partialSuggestedWordS_, vbTextCompare)

                                        If indexCommand_ > 0 Then
                                            myStringMid_ = General_Functions.GetSubStringAroundPositionInString(partialWordS_, indexCommand_)
                                            If myStringMid_ = partialSuggestedWordS_ = True Then
                                                numberOfSuggestedWordsFoundInDisplayNamesAndDescription = numberOfSuggestedWordsFoundInDisplayNamesAndDescription + 1
                                            Else
                                                numberOfPartialSuggestedWordsFoudInNamesAndDescription = numberOfPartialSuggestedWordsFoudInNamesAndDescription + 1
                                            End If

                                        End If

                                    Loop Until indexCommand_ = 0

                                    sugestedSearchTokeN_ = sugestedSearchTokeN_ + 1
                                End If

                            Loop Until partialSuggestedWordS_ = ""
                        End If


                        ' Full hits for this word go into allMatchingFullWordsString for every
                        ' collection, and also into the merged list when the collection is an end
                        ' of branch; the per-word counter is then zeroed so the next word starts
                        ' from 0.
                        If instancesOfFullWords > 0 Then
                            'commands and submenus
                            If commandCollectioN_.IsEndOfBranch = True AndAlso InStr(listOfFullWordsFoundInDisplayNamesAndDescription, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                                listOfFullWordsFoundInDisplayNamesAndDescription = listOfFullWordsFoundInDisplayNamesAndDescription & " " & searchWordS_.Item(wordIndex_) & " "
                            End If
                            If InStr(allMatchingFullWordsString, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                                allMatchingFullWordsString = allMatchingFullWordsString & " " & searchWordS_.Item(wordIndex_) & " "
                            End If
                            ' Accumulates across all words and all three passes of the command, so
                            ' after pass 1 it can already be non-zero when pass 2 runs.
                            totalInstancesOfFullWordsFoundInNamesAndDescription = totalInstancesOfFullWordsFoundInNamesAndDescription + instancesOfFullWords
                            searchWordS_.ItemIsFound(wordIndex_) = True
                            instancesOfFullWords = 0

                        End If


                        ' Partial hits go to the merged list for end-of-branch collections and to
                        ' allMatchingPartialWordsString otherwise, never to both.
                        If instancesOfPartialWords > 0 Then
                            'commands and submenus
                            If commandCollectioN_.IsEndOfBranch = True Then
                                If InStr(listOfPartialWordsFoundInDisplayNamesAndDescription, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                                    listOfPartialWordsFoundInDisplayNamesAndDescription = listOfPartialWordsFoundInDisplayNamesAndDescription & " " & searchWordS_.Item(wordIndex_) & " "
                                End If
                            ElseIf InStr(allMatchingPartialWordsString, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                                allMatchingPartialWordsString = allMatchingPartialWordsString & " " & searchWordS_.Item(wordIndex_) & " "
                            End If
                            totalInstancesOfPartialWordsFoundInNamesAndDescription = totalInstancesOfPartialWordsFoundInNamesAndDescription + instancesOfPartialWords
                            searchWordS_.ItemIsFound(wordIndex_) = True
                            instancesOfPartialWords = 0

                        End If

                        'suggested fullwords
                        If numberOfSuggestedWordsFoundInDisplayNamesAndDescription > 0 Then

                            ' The search word, not the suggestion that matched, is recorded here,
                            ' so these lists count how many search words had any suggested match.
                            If commandCollectioN_.IsEndOfBranch = True AndAlso InStr(listOfFullSuggestedWordsFoundInDisplayNamesAndDescription_, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                                listOfFullSuggestedWordsFoundInDisplayNamesAndDescription_ = listOfFullSuggestedWordsFoundInDisplayNamesAndDescription_ & " " & searchWordS_.Item(wordIndex_) & " "
                            End If
                            If InStr(fullSuggestedWordsFoundInDisplayNamesAndDescription_, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                                fullSuggestedWordsFoundInDisplayNamesAndDescription_ = fullSuggestedWordsFoundInDisplayNamesAndDescription_ & " " & searchWordS_.Item(wordIndex_) & " "
                            End If
                            instancesOfSuggesteWordsFoundInDisplayNamesAndDescription = instancesOfSuggesteWordsFoundInDisplayNamesAndDescription + numberOfSuggestedWordsFoundInDisplayNamesAndDescription
                            numberOfSuggestedWordsFoundInDisplayNamesAndDescription = 0

                        End If

                        'suggested partial words
                        If numberOfPartialSuggestedWordsFoudInNamesAndDescription > 0 Then

                            ' Same split as for partial words: the merged list for end-of-branch
                            ' collections, the per-command string otherwise.
                            If commandCollectioN_.IsEndOfBranch = True Then
                                If InStr(listOfPartialSuggestedWordsFoundInDisplayNamesAndDescription_, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                                    listOfPartialSuggestedWordsFoundInDisplayNamesAndDescription_ = listOfPartialSuggestedWordsFoundInDisplayNamesAndDescription_ & " " & searchWordS_.Item(wordIndex_) & " "
                                End If
                            ElseIf InStr(partialSuggestedWordsFoundInDisplayNamesAndDescription_, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                                partialSuggestedWordsFoundInDisplayNamesAndDescription_ = partialSuggestedWordsFoundInDisplayNamesAndDescription_ & " " & searchWordS_.Item(wordIndex_) & " "
                            End If
                            totalInstancesOfPartialSuggestedWordsFoundInDisplayNamesAndDescription = totalInstancesOfPartialSuggestedWordsFoundInDisplayNamesAndDescription + numberOfPartialSuggestedWordsFoudInNamesAndDescription
                            numberOfPartialSuggestedWordsFoudInNamesAndDescription = 0

                        End If

                    Next

                    ' Only for collections that are not an end of branch: measures how many
                    ' matched full words sit next to each other and how many share a sentence in
                    ' this pass's text, keeping the highest value over the three passes.
                    If commandCollectioN_.IsEndOfBranch = False AndAlso totalInstancesOfFullWordsFoundInNamesAndDescription > 0 Then
                        numberOfWordsFound_ = General_Functions.CountWordsNextToEachOtherInString(allMatchingFullWordsString, partialWordS_, True)
                        If highestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription < numberOfWordsFound_ Then
                            highestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription = numberOfWordsFound_
                        End If
                        numberOfWordsFound_ = General_Functions.countHighestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescriptionInString(allMatchingFullWordsString, partialWordS_)
                        If highestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription < numberOfWordsFound_ Then
                            highestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription = numberOfWordsFound_
                        End If
                    End If
                End If


                searchToken_ = searchToken_ + 1

            Loop Until searchToken_ > 3


            'combo boxes
            indexCommand_ = 0

            ' The combo-box item display names of the command are joined into one text and
            ' searched with the same full/partial rules as the name passes.
            partialWordS_ = General_Functions.DeleteWordsInString(nonAsciCharactersToDelete_, ComboboxItemDisplayNamesToString((commandCollectioN_.Item(commandIndex_).ComboBoxItems)), True)

            If Len(partialWordS_) > 0 Then
                For wordIndex_ As Integer = 0 To searchWordS_.Item.Length - 1

                    Do
                        indexCommand_ = indexCommand_ + 1
                        indexCommand_ = InStr(indexCommand_, partialWordS_, searchWordS_.Item(wordIndex_), vbTextCompare)

                        If indexCommand_ > 0 Then

                            myStringMid_ = General_Functions.GetSubStringAroundPositionInString(partialWordS_, indexCommand_)

                            If myStringMid_ = searchWordS_.Item(wordIndex_) = True Then
                                instancesOfFullWords = instancesOfFullWords + 1
                            Else
                                instancesOfPartialWords = instancesOfPartialWords + 1
                            End If

                        End If
                    Loop Until indexCommand_ = 0

                    'suggested words
                    comboSuggestedSearchTokeN_ = 1
                    ' Unlike the name passes, there is no length check on SuggestedWords here; an
                    ' empty entry simply gives an empty first token and the loop runs once.
                    Do

                        comboSuggestedWordS_ = General_Functions.GetCharacterSeparatedValue(",", searchWordS_.SuggestedWords(wordIndex_), comboSuggestedSearchTokeN_, 0, 0)

                        If Len(comboSuggestedWordS_) > 0 Then
                            Do
                                indexCommand_ = indexCommand_ + 1
                                indexCommand_ = InStr(indexCommand_, partialWordS_, comboSuggestedWordS_, vbTextCompare)

                                If indexCommand_ > 0 Then

                                    myStringMid_ = General_Functions.GetSubStringAroundPositionInString(partialWordS_, indexCommand_)

                                    If myStringMid_ = comboSuggestedWordS_ = True Then
                                        numberOfSuggestedWordsFoundInDisplayNamesAndDescription = numberOfSuggestedWordsFoundInDisplayNamesAndDescription + 1
                                        ' The combo lists record the matched suggestion itself,
                                        ' unlike the name-pass lists, which record the search
                                        ' word.
                                        If InStr(fullSuggestedWordsFoundInComboboxItemOfChildren_, " " & comboSuggestedWordS_ & " ", vbTextCompare) = 0 Then
                                            fullSuggestedWordsFoundInComboboxItemOfChildren_ = fullSuggestedWordsFoundInComboboxItemOfChildren_ & " " & comboSuggestedWordS_ & " "
                                        End If
                                    Else
                                        numberOfPartialSuggestedWordsFoudInNamesAndDescription = numberOfPartialSuggestedWordsFoudInNamesAndDescription + 1
                                        If InStr(partialSuggestedWordsFoundInComboboxItemOfChildren_, " " & comboSuggestedWordS_ & " ", vbTextCompare) = 0 Then
                                            partialSuggestedWordsFoundInComboboxItemOfChildren_ = partialSuggestedWordsFoundInComboboxItemOfChildren_ & " " & comboSuggestedWordS_ & " "
                                        End If
                                    End If
                                End If
                            Loop Until indexCommand_ = 0
                        End If


                        comboSuggestedSearchTokeN_ = comboSuggestedSearchTokeN_ + 1

                    Loop Until comboSuggestedWordS_ = ""

                    ' Combo hits are tallied separately from name hits, so a word found in both is
                    ' counted in both sets of fields.
                    If instancesOfFullWords > 0 Then
                        If InStr(fullWordsFoundInComboboxItemOfChildren_, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                            fullWordsFoundInComboboxItemOfChildren_ = fullWordsFoundInComboboxItemOfChildren_ & " " & searchWordS_.Item(wordIndex_) & " "
                        End If
                        instancesOfFullWordsFoundInComboboxItemOfChildren = instancesOfFullWordsFoundInComboboxItemOfChildren + instancesOfFullWords
                        instancesOfFullWords = 0
                    End If

                    If instancesOfPartialWords > 0 Then
                        If InStr(partialWordsFoundInComboboxItemOfChildren_, " " & searchWordS_.Item(wordIndex_) & " ", vbTextCompare) = 0 Then
                            partialWordsFoundInComboboxItemOfChildren_ = partialWordsFoundInComboboxItemOfChildren_ & " " & searchWordS_.Item(wordIndex_) & " "
                        End If
                        instancesOfWordsFoundInComboboxItemOfChildren = instancesOfWordsFoundInComboboxItemOfChildren + instancesOfPartialWords
                        instancesOfPartialWords = 0

                    End If

                    'suggested fullwords
                    If numberOfSuggestedWordsFoundInDisplayNamesAndDescription > 0 Then

                        ' Moves the suggestion counts into the combo totals and zeroes the shared
                        ' counters, which the name passes also use, before the next word.
                        instancesOfFullSuggestedWordsFoundInComboboxItemOfChildren = instancesOfFullSuggestedWordsFoundInComboboxItemOfChildren + numberOfSuggestedWordsFoundInDisplayNamesAndDescription
                        numberOfSuggestedWordsFoundInDisplayNamesAndDescription = 0

                    End If
                    If numberOfPartialSuggestedWordsFoudInNamesAndDescription > 0 Then

                        instancesOfPartialSuggestedWordsFoundInComboboxItemOfChildren = instancesOfPartialSuggestedWordsFoundInComboboxItemOfChildren + numberOfPartialSuggestedWordsFoudInNamesAndDescription
                        numberOfPartialSuggestedWordsFoudInNamesAndDescription = 0

                    End If

                Next

            End If

            ' An entry is written when any one of the eight hit counters is positive, whether it
            ' comes from the names, the combo items or the suggestions.
            If totalInstancesOfFullWordsFoundInNamesAndDescription > 0 Or instancesOfFullWordsFoundInComboboxItemOfChildren > 0 Or totalInstancesOfPartialWordsFoundInNamesAndDescription > 0 _
              Or instancesOfWordsFoundInComboboxItemOfChildren > 0 Or instancesOfSuggesteWordsFoundInDisplayNamesAndDescription > 0 _
              Or instancesOfFullSuggestedWordsFoundInComboboxItemOfChildren > 0 Or totalInstancesOfPartialSuggestedWordsFoundInDisplayNamesAndDescription > 0 _
              Or instancesOfPartialSuggestedWordsFoundInComboboxItemOfChildren > 0 Then

                addTolist_ = False
                ' In an end-of-branch collection the entry stands for the parent path rather than
                ' for the command, so sibling hits are merged into one entry.
                If commandCollectioN_.IsEndOfBranch = True Then
                    If resultStorE_.Count > 0 Then
                        ' Appends only if the last entry is not already this parent path;
                        ' otherwise the fields below update that existing last entry.
                        If Trim(resultStorE_.Item(resultStorE_.Count - 1).CommandName) = General_Functions.ArrayToString(arrayOflevel_command_) Then
                            addTolist_ = False
                        Else
                            addTolist_ = True
                        End If
                    Else
                        addTolist_ = True
                    End If
                    If addTolist_ = True Then

                        resultStorE_.Count += 1

                        ' Grows the item array by one while keeping earlier entries; every write
                        ' below targets index Count - 1, the newest entry.
                        ReDim Preserve resultStorE_.Item(resultStorE_.Count - 1)

                        ' A fresh seven-slot index array lets the seven-slot arreY_indeX be copied
                        ' in whole.
                        ReDim resultStorE_.Item(resultStorE_.Count - 1).IndexOfLevel(6)
                        ' Falls back to the parent's FullName when it has no description.
                        If Len(commandCollectionParenT_.Description) > 0 Then
                            resultStorE_.Item(resultStorE_.Count - 1).Description = commandCollectionParenT_.Description
                        Else
                            resultStorE_.Item(resultStorE_.Count - 1).Description = commandCollectionParenT_.FullName
                        End If

                        resultStorE_.Item(resultStorE_.Count - 1).CommandName = General_Functions.ArrayToString(arrayOflevel_command_)


                        ' The entry stands for the parent at depth level_ - 1, so only slots 0 to
                        ' level_ - 2 are copied and the parent's own slot is left out. With level_
                        ' = 3 the array has three slots, slots 0 and 1 are copied and slot 2 stays
                        ' 0.
                        Dim tempArgumentVariablE_(level_ - 1) As Integer

                        Array.Copy(arrayOfNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors_, tempArgumentVariablE_, level_ - 1)
                        resultStorE_.Item(resultStorE_.Count - 1).HighestNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors = General_Functions.GetHighestArrayValue(tempArgumentVariablE_)
                        tempArgumentVariablE_.Initialize()
                        Array.Copy(arrayOfNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors_, tempArgumentVariablE_, level_ - 1)

                        resultStorE_.Item(resultStorE_.Count - 1).HighestNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors = General_Functions.GetHighestArrayValue(tempArgumentVariablE_)

                        tempArgumentVariablE_.Initialize()
                        Array.Copy(arrayOfTotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors_, tempArgumentVariablE_, level_ - 1)


                        resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors = General_Functions.ArrayToInteger(tempArgumentVariablE_)
                        tempArgumentVariablE_.Initialize()
                        Array.Copy(arrayOfTotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors_, tempArgumentVariablE_, level_ - 1)
                        resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors = General_Functions.ArrayToInteger(tempArgumentVariablE_)

                        ' The index path ends at the parent, since at this depth arreY_indeX
                        ' already holds the parent's Index in slot level_.
                        Array.Copy(arreY_indeX, resultStorE_.Item(resultStorE_.Count - 1).IndexOfLevel, arreY_indeX.Length)
                    End If

                    ' Distinct-word counts are overwritten with the cumulative size of the sibling
                    ' lists, while the instance totals below are added per command with +=, so
                    ' both stay correct as siblings merge into one entry.
                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfFullWordsFoudInNamesAndDescriptionOfChildren =
                    General_Functions.CountString(General_Functions.DeSpace(listOfFullWordsFoundInDisplayNamesAndDescription))
                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfPartialWordsFoudInNamesAndDescriptionOfChildren =
                    General_Functions.CountString(General_Functions.DeSpace(listOfPartialWordsFoundInDisplayNamesAndDescription))

                    resultStorE_.Item(resultStorE_.Count - 1).totalFullWordsFoundInComboboxDisplayNamesOfChilderN_ =
                    General_Functions.CountString(General_Functions.DeSpace(fullWordsFoundInComboboxItemOfChildren_))
                    resultStorE_.Item(resultStorE_.Count - 1).totalPartialWordsFoundInComboboxDisplayNamesOfChilderN_ =
                    General_Functions.CountString(General_Functions.DeSpace(partialWordsFoundInComboboxItemOfChildren_))


                    ' Each sibling's per-command instance total is added onto the shared entry.
                    resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfChildren += totalInstancesOfFullWordsFoundInNamesAndDescription
                    resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfChildren += totalInstancesOfPartialWordsFoundInNamesAndDescription

                    resultStorE_.Item(resultStorE_.Count - 1).totalInstancesOfFullWordsFoundInComboboxDisplayNamesOfChilderN_ += instancesOfFullWordsFoundInComboboxItemOfChildren
                    resultStorE_.Item(resultStorE_.Count - 1).totalInstancesOfPartialWordsFoundInComboboxDisplayNamesOfChilderN_ += instancesOfWordsFoundInComboboxItemOfChildren

                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfSuggestedWordsFoundInNamesAndDescriptionOfChildren =
                    General_Functions.CountString(General_Functions.DeSpace(listOfFullSuggestedWordsFoundInDisplayNamesAndDescription_))
                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfPartialSuggestedWordsFoudInNamesAndDescriptionOfChildren =
                    General_Functions.CountString(General_Functions.DeSpace(listOfPartialSuggestedWordsFoundInDisplayNamesAndDescription_))
                    resultStorE_.Item(resultStorE_.Count - 1).totalFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ =
                    General_Functions.CountString(General_Functions.DeSpace(fullSuggestedWordsFoundInComboboxItemOfChildren_))
                    resultStorE_.Item(resultStorE_.Count - 1).totalPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ =
                    General_Functions.CountString(General_Functions.DeSpace(partialSuggestedWordsFoundInComboboxItemOfChildren_))
                    ' Suggestion instance totals are merged the same way as the word totals, by
                    ' adding each sibling's counts.
                    resultStorE_.Item(resultStorE_.Count - 1).InstancesOfSuggestedWordsFoundInDisplayNamesAndDescription += instancesOfSuggesteWordsFoundInDisplayNamesAndDescription
                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfPartialSuggestedWordsFoudInNamesAndDescription += totalInstancesOfPartialSuggestedWordsFoundInDisplayNamesAndDescription
                    resultStorE_.Item(resultStorE_.Count - 1).totalInstancesOfFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ += instancesOfFullSuggestedWordsFoundInComboboxItemOfChildren
                    resultStorE_.Item(resultStorE_.Count - 1).totalInstancesOfPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ += instancesOfPartialSuggestedWordsFoundInComboboxItemOfChildren
                Else

                    ' Counts distinct matched words after despacing the padded lists; these values
                    ' are also pushed into the ancestor arrays if this command has a submenu.
                    numberOfFullWordsFoudInNamesAndDescription = General_Functions.CountString(General_Functions.DeSpace(allMatchingFullWordsString))
                    numberOfPartialWordsFoudInNamesAndDescription = General_Functions.CountString(General_Functions.DeSpace(allMatchingPartialWordsString))
                    resultStorE_.Count += 1

                    ReDim Preserve resultStorE_.Item(resultStorE_.Count - 1)

                    ReDim resultStorE_.Item(resultStorE_.Count - 1).IndexOfLevel(6)


                    ' The command's own description is used, falling back to its FullName when
                    ' empty.
                    If Len(commandCollectioN_.Item(commandIndex_).Description) > 0 Then
                        resultStorE_.Item(resultStorE_.Count - 1).Description = commandCollectioN_.Item(commandIndex_).Description
                    Else
                        resultStorE_.Item(resultStorE_.Count - 1).Description = commandCollectioN_.Item(commandIndex_).FullName
                    End If


                    ' The command's display name is appended to the ancestor path, and Trim
                    ' removes the padding left by the join when the path is empty.
                    leveLcommandName = General_Functions.ArrayToString(arrayOflevel_command_) & " " & commandCollectioN_.Item(commandIndex_).DisplayName
                    resultStorE_.Item(resultStorE_.Count - 1).CommandName = Trim(leveLcommandName)

                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfFullWordsFoudInNamesAndDescription = numberOfFullWordsFoudInNamesAndDescription
                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfPartialWordsFoudInNamesAndDescription = numberOfPartialWordsFoudInNamesAndDescription

                    resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfFullWordsFoundInNamesAndDescription = totalInstancesOfFullWordsFoundInNamesAndDescription
                    resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfPartialWordsWordsFoundInNamesAndDescription = totalInstancesOfPartialWordsFoundInNamesAndDescription

                    ' The full ancestor arrays can be used here because every slot at or below the
                    ' current depth is 0 at this point.
                    resultStorE_.Item(resultStorE_.Count - 1).HighestNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors = General_Functions.GetHighestArrayValue(arrayOfNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors_)
                    resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors = General_Functions.ArrayToInteger(arrayOfTotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors_)
                    resultStorE_.Item(resultStorE_.Count - 1).HighestNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors = General_Functions.GetHighestArrayValue(arrayOfNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors_)
                    resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors = General_Functions.ArrayToInteger(arrayOfTotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors_)

                    resultStorE_.Item(resultStorE_.Count - 1).HighestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription = highestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription
                    resultStorE_.Item(resultStorE_.Count - 1).HighestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription = highestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription


                    Array.Copy(arreY_indeX, resultStorE_.Item(resultStorE_.Count - 1).IndexOfLevel, arreY_indeX.Length)
                    ' The command's own Index goes one slot past its parent's, so at level_ 1 the
                    ' path is root, parent, command in slots 0 to 2.
                    resultStorE_.Item(resultStorE_.Count - 1).IndexOfLevel(level_ + 1) = commandCollectioN_.Item(commandIndex_).Index


                    ' Counts distinct search words that had full or partial suggestion hits in
                    ' this command's names.
                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfSuggestedWordsFoundInDisplayNamesAndDescription = General_Functions.CountString(General_Functions.DeSpace(fullSuggestedWordsFoundInDisplayNamesAndDescription_))
                    resultStorE_.Item(resultStorE_.Count - 1).NumberOfPartialSuggestedWordsFoudInNamesAndDescription = General_Functions.CountString(General_Functions.DeSpace(partialSuggestedWordsFoundInDisplayNamesAndDescription_))

                    resultStorE_.Item(resultStorE_.Count - 1).InstancesOfSuggestedWordsFoundInDisplayNamesAndDescription = instancesOfSuggesteWordsFoundInDisplayNamesAndDescription
                    resultStorE_.Item(resultStorE_.Count - 1).TotalInstancesOfPartialSuggestedWordsWordsFoundInNamesAndDescription = totalInstancesOfPartialSuggestedWordsFoundInDisplayNamesAndDescription

                End If

            End If


            'sub menus start
            If commandCollectioN_.Item(commandIndex_).SubCommandsCollection.Count > 0 Then

                ' Before descending, this command's name, index and counts are stored in the slot
                ' for the current depth. Counts stay 0 for commands in an end-of-branch
                ' collection, because only the other branch computes them.
                arrayOflevel_command_(level_) = commandCollectioN_.Item(commandIndex_).DisplayName
                arreY_indeX(level_ + 1) = commandCollectioN_.Item(commandIndex_).Index


                arrayOfNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors_(level_) = numberOfFullWordsFoudInNamesAndDescription
                arrayOfTotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors_(level_) = totalInstancesOfFullWordsFoundInNamesAndDescription

                arrayOfNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors_(level_) = numberOfPartialWordsFoudInNamesAndDescription

                arrayOfTotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors_(level_) = totalInstancesOfPartialWordsFoundInNamesAndDescription
                level_ = level_ + 1

                ' The child collection is searched with this command as its parent; the tree index
                ' is omitted since it is only read at depth 0.
                RecursiveCommandTreeSearcher(searchWordS_, commandCollectioN_.Item(commandIndex_).SubCommandsCollection, resultStorE_, commandCollectioN_.Item(commandIndex_))

                ' Restores the depth and clears this depth's path, index and count slots, which
                ' keeps the zero-above-depth rule that the ancestor reads rely on.
                level_ = level_ - 1
                arrayOflevel_command_(level_) = ""
                arreY_indeX(level_ + 1) = -1

                arrayOfNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors_(level_) = 0
                arrayOfTotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors_(level_) = 0
                arrayOfNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors_(level_) = 0
                arrayOfTotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors_(level_) = 0

            End If

            'sub menus end
            highestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription = 0
            ' Per-command accumulators are zeroed here. The end-of-branch lists and combo lists
            ' are deliberately not reset, because they must persist across siblings.
            highestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription = 0

            totalInstancesOfFullWordsFoundInNamesAndDescription = 0
            instancesOfSuggesteWordsFoundInDisplayNamesAndDescription = 0

            totalInstancesOfPartialWordsFoundInNamesAndDescription = 0
            totalInstancesOfPartialSuggestedWordsFoundInDisplayNamesAndDescription = 0

            instancesOfFullWordsFoundInComboboxItemOfChildren = 0
            instancesOfWordsFoundInComboboxItemOfChildren = 0
            instancesOfFullSuggestedWordsFoundInComboboxItemOfChildren = 0
            instancesOfPartialSuggestedWordsFoundInComboboxItemOfChildren = 0

            numberOfFullWordsFoudInNamesAndDescription = 0
            numberOfPartialWordsFoudInNamesAndDescription = 0

            ' Clearing these strings keeps one command's matched words out of the next command's
            ' distinct counts and adjacency checks.
            allMatchingPartialWordsString = ""
            allMatchingFullWordsString = ""
            partialSuggestedWordsFoundInDisplayNamesAndDescription_ = ""
            fullSuggestedWordsFoundInDisplayNamesAndDescription_ = ""
        Next

        Return comBiNeD_TexT_
    End Function
End Module

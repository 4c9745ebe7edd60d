''' <summary>
''' Builds the leaf collection for a volume-mount command: a required folder path, a volume name,
''' six check-box switches and a help entry, appended one at a time. Each entry is prepared in a
''' reused structure variable, stamped with its slot index and a syntax position, and copied into a
''' freshly grown array slot. ExclusiveList strings tie the entries together by naming the switches
''' and display names that each entry excludes.
''' </summary>
Module MountVolume

''' <summary>
''' The return value is a structure filled in place through the With block; its Item array starts as
''' Nothing and grows by one slot per entry.
''' </summary>
Function InitializeMountVolumeData() As MyCommandItemCollection

        With InitializeMountVolumeData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' Two counters advance in step: c_i is the array slot starting at 0 and c_si is the
            ' syntax position starting at 2, so the help entry ends at slot 8 and position 10.
            dim c_i as integer = -1
            dim c_si as integer = 1
            ' Resetting c_item before each entry keeps fields set for one entry, such as Switch or
            ' BrowseDialogType, from carrying into the next.
            dim c_item as MyCommandItem = _
            InitializeMyCommandItem()

            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "[Drive:]Path"
            ' Each ExclusiveList entry ends with a dash; the path excludes only /e, /r and /n, so
            ' /d, /l and /p may be combined with it.
            c_Item.ExclusiveList = "/e-/r-/n-"
            c_Item.DependencyPolicies = "/r^14~0,/n^14~0,/e^14~0"
            c_Item.BrowseDialogType = BrowseDialogTypeStruct.Folder
            c_Item.IsRequired = True
            c_Item.InputControlType =InputControlTypeEnum.TextBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            ' Assigning a structure copies it, so reinitialising c_item afterwards leaves this
            ' slot unchanged.
            .Item(c_i) = c_item
   
            c_item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Volume Name"
            ' The volume name excludes all six check-box switches, and each of those six names it
            ' in turn.
            c_Item.ExclusiveList = "/d-/l-/p-/r-/n-/e-"
            c_Item.InputControlType =InputControlTypeEnum.TextBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_item
    
            c_item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Remove Volume Mount Point From " & _
                    "Directory"
            ' /d, /l and /p exclude each other and the volume name but not the path, whereas /r,
            ' /n and /e further down also exclude the path.
            c_Item.Switch = "/d"
            ' The concatenation yields "/l-/p-/r-/n-/e-Volume Name-".
            c_Item.ExclusiveList = "/l-/p-/r-/n-/e-" & _
                    "Volume Name-"
            c_Item.InputControlType =InputControlTypeEnum.CheckBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_item

            c_item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "List Mounted Volume Name For " & _
                    "Directory"
            c_Item.Switch = "/l"
            c_Item.ExclusiveList = "/d-/p-/r-/n-/e-Volume Name-"
            c_Item.InputControlType =InputControlTypeEnum.CheckBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_item
  
            c_item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Remove Volume Mount Point, " & _
                    "Dismount And Make Non Mountable"
            c_Item.Switch = "/p"
            c_Item.ExclusiveList = "/d-/l-/r-/n-/e-Volume Name-"
            c_Item.InputControlType =InputControlTypeEnum.CheckBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_item
  
            c_item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Remove Mount Point Dirs And Reg " & _
                    "Settings For Non Existing Volumes"
            c_Item.Switch = "/r"
            c_Item.ExclusiveList = "/d-/l-/p-/n-/e-Volume Name-" & _
                    "[Drive:]Path-"
            c_Item.InputControlType =InputControlTypeEnum.CheckBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_item
  
            c_item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Disable Automatic Mounting Of New " & _
                    "Volumes"
            c_Item.Switch = "/n"
            c_Item.ExclusiveList = "/d-/l-/p-/r-/e-Volume Name-" & _
                    "[Drive:]Path-"
            c_Item.InputControlType =InputControlTypeEnum.CheckBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_item
   
            c_item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Enable Automatic Mounting Of New " & _
                    "Volumes"
            c_Item.Switch = "/e"
            c_Item.ExclusiveList = "/d-/l-/p-/r-/n-Volume Name-" & _
                    "[Drive:]Path-"
            c_Item.InputControlType =InputControlTypeEnum.CheckBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_item

            ' The help entry is built with an object initializer instead of the reused variable,
            ' and it takes the next slot and position after /e.
            c_i += 1 : c_si +=1
            Dim MyHelpItem As New MyCommandItem With _
            {.Index = _
             c_i, .DisplayName = "Help", _
             .Switch = "/?", _
             .ExecuteOnDBLClick = True, _
             .PermanentBgColor = globalHelpItemBackgroundColoR_, _
             .IsHelpItem = True, _
             .SyntaxPosition = c_si}

            ReDim Preserve .Item(c_i)
            .Item(c_i) = MyHelpItem

            ' c_i is 8 after the help entry, so Count is 9, matching the array's nine slots.
            .Count = c_i + 1

        End With

End Function

End Module

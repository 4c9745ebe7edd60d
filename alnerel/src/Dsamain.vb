' Builds the option list for a database tool's command, growing the item array one entry at a
' time. Each section takes a fresh item, advances a running index and a running syntax position,
' sets the item's fields, and appends it with ReDim Preserve. The global globalNextSyntaxPosition_
' is advanced by exactly one per call, and item positions continue from that value in a local copy
' that is never written back. For example, if the global is 5 on entry, it becomes 6, the ten
' items get positions 7 to 16, and Count ends at 10.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars

Module Dsamain
	
	
    
    ''' <summary>
    ''' Returns a new collection on each call, but calling it also moves the shared global syntax
    ''' position forward by one.
    ''' </summary>
    Public Function InitializeADCommandsDsamainData() As MyCommandItemCollection
        
        Dim oMyCommandItemColl As New MyCommandItemCollection
        
        With oMyCommandItemColl

            ' These are the same leaf-list flags used for the other option lists: no
            ' selected-item-only extraction, end of branch, and nothing selected at first (-1).
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            
        End With
        
        
        ' This first New instance is replaced by InitializeMyCommandItem's result before any
        ' section uses it.
        Dim oMyCommandItem As New MyCommandItem
        
        
        ' Starting at -1 makes the first increment produce index 0, so each item's Index equals
        ' its array slot.
        Dim lngIndex As Integer = -1
        
        ' The global is advanced before it is read, so this list's base position is one past the
        ' value the global had on entry.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim lngCurrentSyntaxPosition As Integer = globalNextSyntaxPosition_
        

        'DatabasePath ---------Mandatory

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        ' The position is incremented before use, so the first item sits one past the base. With a
        ' base of 6, the database path gets 7.
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "Database path"
            .Switch = "/dbpath"
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            ' Database path is the only item marked required; it and the logging path also get a
            ' folder browse dialog.
            .IsRequired = True
            ' AutoQuote is set on the path and port text items but not on the check boxes or Help.
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ' ReDim Preserve grows the array to the new upper bound lngIndex while keeping the earlier
        ' items, so the array always holds exactly lngIndex + 1 entries after each append.
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem


        'logpath ---------

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "logging path"
            .Switch = "/logpath "
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem
            
            
        'adlds ---------

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "Open AD LDS database"
            .Switch = "/adlds"
            ' Check-box items hold no text value; they get no AutoQuote and no browse dialog.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem
            
            
        'LDAP port ---------

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "LDAP Port number"
            .Switch = "/ldapport"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem
            
            
        'SSLPort ---------

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "SSL Port number"
            .Switch = "/sslport"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem
            
            
           
        'GCPort ---------

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "GC Port number"
            .Switch = "/gcport"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem
    
         
        'GCSSLPort ---------

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "GC-SSL Port number"
            .Switch = "/gcsslport"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem
            
            
            
        'allowUpgrade ---------

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "allow database file Upgrade"
            .Switch = "/allowupgrade"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem
        
            
            
        'allowNonAdminAccess ---------

        oMyCommandItem = InitializeMyCommandItem()

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With oMyCommandItem
            .Index = lngIndex
            .DisplayName = "allow Non Admin Access"
            .Switch = "/allownonadminaccess"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = oMyCommandItem
            
            
        ' Help ---------

        Dim HelpoMyCommandItem As New MyCommandItem

        lngIndex = lngIndex + 1
        lngCurrentSyntaxPosition = lngCurrentSyntaxPosition + 1
        With HelpoMyCommandItem
            ' Help follows the same counters, which makes it the tenth and last item: index 9,
            ' with position base + 10.
            .Index = lngIndex
            .DisplayName = "Help"
            .Switch = "-?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = lngCurrentSyntaxPosition
        End With
        

        ' This is the last append, and Count is set right after it as lngIndex + 1. Count must
        ' come after every ReDim, or it will disagree with the array length; any item appended
        ' after this point would need Count updated again.
        ReDim Preserve oMyCommandItemColl.Item(lngIndex)
        oMyCommandItemColl.Item(lngIndex) = HelpoMyCommandItem

        'Update the count members
        oMyCommandItemColl.Count = lngIndex + 1

        ' Return the results.
        InitializeADCommandsDsamainData = oMyCommandItemColl


    End Function
	
	

End Module

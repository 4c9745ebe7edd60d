''' <summary>
''' String and array helpers that the search, the dependency system and the prompt use.
''' </summary>
Module General_Functions

    ''' <summary>
    ''' Collapses every run of white space into one space and trims both ends.
    ''' </summary>
    Public Function DeSpace(ByVal texT_ As String) As String
        Return String.Join(" ", SplitWords(texT_))
    End Function

    Private Function SplitWords(ByVal texT_ As String) As String()
        If texT_ Is Nothing Then Return New String() {}
        Return texT_.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' The number of space-separated words in the text.
    ''' </summary>
    Public Function CountString(ByVal texT_ As String) As Integer
        Return SplitWords(texT_).Length
    End Function

    ''' <summary>
    ''' Joins the non-empty entries with single spaces.
    ''' </summary>
    Public Function ArrayToString(ByVal arraY_() As String) As String
        Return DeSpace(String.Join(" ", arraY_))
    End Function

    ''' <summary>
    ''' The sum of the entries.
    ''' </summary>
    Public Function ArrayToInteger(ByVal arraY_() As Integer) As Integer
        Dim sum_ As Integer
        For Each value_ As Integer In arraY_
            sum_ += value_
        Next
        Return sum_
    End Function

    ''' <summary>
    ''' The highest entry, or 0 for an empty array.
    ''' </summary>
    Public Function GetHighestArrayValue(ByVal arraY_() As Integer) As Integer
        Dim highest_ As Integer
        For Each value_ As Integer In arraY_
            If value_ > highest_ Then highest_ = value_
        Next
        Return highest_
    End Function

    ''' <summary>
    ''' True when both arrays hold the same values in the same order.
    ''' </summary>
    Public Function CompareIntegerArrays(ByVal firsT_() As Integer, ByVal seconD_() As Integer) As Boolean
        If firsT_ Is Nothing Or seconD_ Is Nothing Then Return firsT_ Is seconD_
        If firsT_.Length <> seconD_.Length Then Return False
        For i_ As Integer = 0 To firsT_.Length - 1
            If firsT_(i_) <> seconD_(i_) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The whole space-separated word that holds the 1-based position.
    ''' </summary>
    Public Function GetSubStringAroundPositionInString(ByVal texT_ As String, ByVal positioN_ As Integer) As String
        If positioN_ < 1 Or positioN_ > Len(texT_) Then Return ""
        Dim start_ As Integer = texT_.LastIndexOf(" "c, positioN_ - 1) + 1
        Dim end_ As Integer = texT_.IndexOf(" "c, positioN_ - 1)
        If end_ < 0 Then end_ = texT_.Length
        Return texT_.Substring(start_, end_ - start_)
    End Function

    ''' <summary>
    ''' The index-th (from 1) trimmed value of a list separated by separatoR_, or "" past the end.
    ''' A startPositioN_ or endPositioN_ above 0 limits the list to the characters from that
    ''' 1-based position, or up to that length.
    ''' </summary>
    Public Function GetCharacterSeparatedValue(ByVal separatoR_ As String, ByVal texT_ As String, ByVal indeX_ As Integer, ByVal startPositioN_ As Integer, ByVal endPositioN_ As Integer) As String
        If texT_ Is Nothing Or indeX_ < 1 Then Return ""
        If endPositioN_ > 0 And endPositioN_ < texT_.Length Then texT_ = texT_.Substring(0, endPositioN_)
        If startPositioN_ > 1 Then texT_ = Mid(texT_, startPositioN_)
        Dim valueS_() As String = texT_.Split(New String() {separatoR_}, StringSplitOptions.None)
        If indeX_ > valueS_.Length Then Return ""
        Return Trim(valueS_(indeX_ - 1))
    End Function

    ''' <summary>
    ''' True when valuE_ is none of the values of a list separated by separatoR_ (case ignored).
    ''' </summary>
    Public Function StringIsNotInCharacterSeparatedValue(ByVal valuE_ As String, ByVal separatoR_ As String, ByVal lisT_ As String) As Boolean
        If Len(valuE_) = 0 Or Len(lisT_) = 0 Then Return True
        For Each iteM_ As String In lisT_.Split(New String() {separatoR_}, StringSplitOptions.None)
            If String.Equals(Trim(iteM_), Trim(valuE_), StringComparison.OrdinalIgnoreCase) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Removes from the text every entry of the space-separated list wordS_: as whole words (case
    ''' ignored) when wholeWordS_ is True, else every occurrence of the entry, as the punctuation
    ''' list needs. The result has single spaces and no spaces at its ends.
    ''' </summary>
    Public Function DeleteWordsInString(ByVal wordS_ As String, ByVal texT_ As String, ByVal wholeWordS_ As Boolean) As String
        Dim entrieS_() As String = SplitWords(wordS_)
        If wholeWordS_ Then
            Dim kepT_ As New List(Of String)
            For Each worD_ As String In SplitWords(texT_)
                If Array.FindIndex(entrieS_, Function(e_) String.Equals(e_, worD_, StringComparison.OrdinalIgnoreCase)) < 0 Then kepT_.Add(worD_)
            Next
            Return String.Join(" ", kepT_.ToArray)
        End If
        If texT_ Is Nothing Then Return ""
        For Each entrY_ As String In entrieS_
            texT_ = texT_.Replace(entrY_, " ")
        Next
        Return DeSpace(texT_)
    End Function

    ''' <summary>
    ''' Splits the text into its words of at least minimumLengtH_ characters.
    ''' </summary>
    Public Sub StringToArray(ByVal texT_ As String, ByRef arraY_() As String, ByVal minimumLengtH_ As Integer)
        arraY_ = Array.FindAll(SplitWords(texT_), Function(w_) w_.Length >= minimumLengtH_)
    End Sub

    ''' <summary>
    ''' The longest run of neighbouring words of the text that are all in the list wordS_.
    ''' </summary>
    Public Function CountWordsNextToEachOtherInString(ByVal wordS_ As String, ByVal texT_ As String, ByVal ignoreCasE_ As Boolean) As Integer
        Dim lisT_() As String = SplitWords(wordS_)
        Dim comparisoN_ As StringComparison = If(ignoreCasE_, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
        Dim ruN_, longesT_ As Integer
        For Each worD_ As String In SplitWords(texT_)
            If Array.FindIndex(lisT_, Function(e_) String.Equals(e_, worD_, comparisoN_)) >= 0 Then ruN_ += 1 Else ruN_ = 0
            If ruN_ > longesT_ Then longesT_ = ruN_
        Next
        Return longesT_
    End Function

    ''' <summary>
    ''' The highest number of different words of the list wordS_ found in one sentence of the text.
    ''' </summary>
    Public Function countHighestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescriptionInString(ByVal wordS_ As String, ByVal texT_ As String) As Integer
        Dim highest_ As Integer
        If texT_ Is Nothing Then Return 0
        For Each sentencE_ As String In texT_.Split("."c, "!"c, "?"c, ";"c)
            Dim senteNceWordS_() As String = SplitWords(sentencE_)
            Dim counT_ As Integer = 0
            For Each worD_ As String In SplitWords(wordS_).Distinct(StringComparer.OrdinalIgnoreCase)
                If Array.FindIndex(senteNceWordS_, Function(w_) String.Equals(w_, worD_, StringComparison.OrdinalIgnoreCase)) >= 0 Then counT_ += 1
            Next
            If counT_ > highest_ Then highest_ = counT_
        Next
        Return highest_
    End Function

    ''' <summary>
    ''' Puts braces round the character at the 1-based position, so SendKeys types it as it is.
    ''' </summary>
    Public Function PadCharWithBraces(ByVal texT_ As String, ByVal positioN_ As Integer) As String
        Return texT_.Substring(0, positioN_ - 1) & "{" & texT_.Chars(positioN_ - 1) & "}" & texT_.Substring(positioN_)
    End Function

    ''' <summary>
    ''' Puts characteR_ in place of the character at the 1-based position.
    ''' </summary>
    Public Function ReplaceCharacterAtPositionInString(ByVal characteR_ As String, ByVal positioN_ As Integer, ByVal texT_ As String) As String
        Return texT_.Substring(0, positioN_ - 1) & characteR_ & texT_.Substring(positioN_)
    End Function

    ''' <summary>
    ''' The text with its first character in upper case.
    ''' </summary>
    Public Function CapitalizeFirstLetterInString(ByVal texT_ As String) As String
        If Len(texT_) = 0 Then Return texT_
        Return Char.ToUpper(texT_.Chars(0)) & texT_.Substring(1)
    End Function

    ''' <summary>
    ''' The text with the first character of each word in upper case; lowerCaseRest_ puts the other
    ''' characters in lower case.
    ''' </summary>
    Public Function CapitatalizeFirstCharsOfWordsInString(ByVal texT_ As String, ByVal lowerCaseRest_ As Boolean) As String
        If Len(texT_) = 0 Then Return texT_
        Dim chars_() As Char = If(lowerCaseRest_, texT_.ToLower, texT_).ToCharArray
        For i_ As Integer = 0 To chars_.Length - 1
            If i_ = 0 OrElse chars_(i_ - 1) = " "c Then chars_(i_) = Char.ToUpper(chars_(i_))
        Next
        Return New String(chars_)
    End Function

    ''' <summary>
    ''' The unlock key that belongs to a request code (GenerateCXUID). UnlockCXDialog compares the
    ''' key that the user types with it.
    ''' </summary>
    Public Function GenerateEvaluationUnlockHash(ByVal requestCodE_ As Integer) As Integer
        Dim hasH_ As Long = 5381
        For Each digiT_ As Char In Math.Abs(CLng(requestCodE_)).ToString
            hasH_ = (hasH_ * 33 + AscW(digiT_)) Mod 2147483647L
        Next
        Return CInt(hasH_)
    End Function

End Module

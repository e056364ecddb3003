''' <summary>
''' Holds one value correspondence: an ordered list of choice texts paired by index with integer
''' values, plus a name and an integer for how it appears on a web page. Items refer to it by its
''' inner code, and it finds its users by scanning frmScaleAssistant.ActiveItems for that code.
''' SaveValueCorrespondentToFile writes it as one line of tagged segments separated by
''' txtModulePartEnd. ReadValueCorrespondenceFromFile parses such a line back, rebuilding the choice
''' pairs from the order of their segments. Duplicate detection compares names and choices position
''' by position against ActiveValueCorrespondences.
''' </summary>
Public Class clsValueCorrespondence
    Inherits clsAppPart

    Private WhereChoicesStart As Integer

    Private WhereChoicesCountIsStored As Integer

    ''' <summary>
    ''' Choice texts, where entry i pairs with entry i of VC_values. The comparison, save and
    ''' ListView code index both lists with one counter, so they must stay the same length.
    ''' </summary>
    Private VC_userprompt As New List(Of String)

    Private VC_values As New List(Of Integer)

    Private VC_itemsinnercodethatusesthisvaluecorrespondence As New List(Of Integer)

    Private VC_itemspromptthatusesthisvaluecorrespondence As New List(Of String)

    Private VC_positioninactivelist As Integer

    ''' <summary>
    ''' Written and read as the #HTMLWayOfAppearance field; no code here interprets the number.
    ''' </summary>
    Private VC_howtoappearinhtmlpage As Integer

    Public Property UserPrompt() As List(Of String)
        Get
            Return VC_userprompt
        End Get

        Set(ByVal Value As List(Of String))
            VC_userprompt = Value
        End Set
    End Property

    Public Property Values() As List(Of Integer)
        Get
            Return VC_values
        End Get

        Set(ByVal Value As List(Of Integer))
            VC_values = Value
        End Set
    End Property

    ''' <summary>
    ''' Index in frmScaleAssistant.ActiveValueCorrespondences, found by comparing inner codes; -1
    ''' when absent. Assignments are ignored.
    ''' </summary>
    Public Property PositionInActiveList() As Integer

        Get
            Dim ctr As Integer = 0
            For Each ValCor As clsValueCorrespondence In frmScaleAssistant.ActiveValueCorrespondences
                If (ValCor.InnerCode = Me.InnerCode) Then
                    Return ctr
                End If
                ctr += 1
            Next
            Return -1
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    Public Property HowToAppearInWebPage() As Integer
        Get
            Return VC_howtoappearinhtmlpage
        End Get
        Set(ByVal value As Integer)
            VC_howtoappearinhtmlpage = value
        End Set
    End Property

    Public Property ItemsInnerCodeThatUsesThisValueCorrespodence() As List(Of Integer)
        Get
            Return VC_itemsinnercodethatusesthisvaluecorrespondence
        End Get
        Set(ByVal value As List(Of Integer))
            VC_itemsinnercodethatusesthisvaluecorrespondence = value
        End Set
    End Property

    Public Property ItemsPromptThatUsesThisValueCorrespodence() As List(Of String)
        Get
            Return VC_itemspromptthatusesthisvaluecorrespondence
        End Get
        Set(ByVal value As List(Of String))
            VC_itemspromptthatusesthisvaluecorrespondence = value
        End Set
    End Property

    ''' <summary>
    ''' Takes the next code from the shared counter frmScaleAssistant.ValCorrIndex and advances it
    ''' by one. Codes read from a file are assigned directly and leave the counter alone.
    ''' </summary>
    Public Sub SetInnerCode()
        With frmScaleAssistant
            InnerCode = .ValCorrIndex
            .ValCorrIndex = .ValCorrIndex + 1
        End With
    End Sub

    ''' <summary>
    ''' Comparison is positional, so {Yes=1, No=0} and {No=0, Yes=1} differ. Values is indexed up to
    ''' the UserPrompt count, so each side needs at least that many values.
    ''' </summary>
    Private Function IsTheSameWithValueCorrespondence(ByRef buffer As clsValueCorrespondence, Optional ByVal LookOnlyAtChoices As Boolean = False) As Boolean
        ' This function gets a value correspondence (user prompt and values) and checks for
        ' equality with the buffer, which passed by reference.

        IsTheSameWithValueCorrespondence = False

        If LookOnlyAtChoices = False And (buffer.Name <> Me.Name) Then
            IsTheSameWithValueCorrespondence = False
            Exit Function
        End If

        If buffer.UserPrompt.Count <> Me.UserPrompt.Count Then
            IsTheSameWithValueCorrespondence = False
            Exit Function
        End If

        ' With no choices this is -1, the array below is empty and both loops are skipped. Two
        ' empty correspondences that pass the name check therefore count as equal.
        Dim NumberOfChoices As Integer = Me.UserPrompt.Count - 1

        Dim ChoiceSame(0 To NumberOfChoices) As Boolean

        For i As Integer = 0 To NumberOfChoices
            If Me.UserPrompt(i) = buffer.UserPrompt(i) And Me.Values(i) = buffer.Values(i) Then
                ChoiceSame(i) = True
            End If
        Next

        ' Start from True and AND in every per-choice flag, so a single mismatching choice makes
        ' the result False.
        IsTheSameWithValueCorrespondence = True

        For i As Integer = 0 To NumberOfChoices
            IsTheSameWithValueCorrespondence = IsTheSameWithValueCorrespondence And ChoiceSame(i)
        Next

    End Function

    Public Function AlreadyExistInActiveValueCorrespondenceList(ByRef position As Integer, Optional ByVal LookOnlyAtChoices As Boolean = False) As Boolean

        ' This function gets a value correspondence (user prompt and values) and checks if it already exists in the active list
        ' It fills the position if it already exists

        AlreadyExistInActiveValueCorrespondenceList = False

        Dim buffer As clsValueCorrespondence

        ' position counts the entries already checked: on True it is the index of the first match,
        ' and on False it ends equal to the list's count. Matching is by content, so this object
        ' matches itself if it is already in the list.
        position = 0

        For i As Integer = 0 To frmScaleAssistant.ActiveValueCorrespondences.Count - 1
            buffer = New clsValueCorrespondence

            buffer = frmScaleAssistant.ActiveValueCorrespondences.Item(i)

            If IsTheSameWithValueCorrespondence(buffer, LookOnlyAtChoices) Then
                Return True
            End If
            position += 1
        Next

    End Function

    ''' <summary>
    ''' Writes a "#ValCor#" header and four tagged fields, then one #ChoiceText and one #ChoiceValue
    ''' segment per choice in choice order, all on one line. ReadValueCorrespondenceFromFile pairs
    ''' texts with values by that order, so the pairs must not be reordered.
    ''' </summary>
    Public Sub SaveValueCorrespondentToFile(ByVal File As System.IO.StreamWriter)
        Dim txt As String

        ' Let's have a theoritical question what's the value correspondent
        txt = "#ValCor#" & " " & frmScaleAssistant.txtModulePartEnd
        ' common concept. The programmer can give a name
        txt = txt & " " & "#ShortName:" & Name & " " & frmScaleAssistant.txtModulePartEnd
        ' the date which the item is caracterised finished
        txt = txt & " " & "#DateSubmitted:" & DateSubmitted.ToShortDateString & " " & frmScaleAssistant.txtModulePartEnd
        ' indicates its unique identity
        txt = txt & " " & "#InnerCode:" & InnerCode & " " & frmScaleAssistant.txtModulePartEnd
        ' how it apperas in html page
        txt = txt & " " & "#HTMLWayOfAppearance:" & HowToAppearInWebPage & " " & frmScaleAssistant.txtModulePartEnd

        For i As Integer = 0 To UserPrompt.Count - 1
            ' the text of the choice
            txt = txt & " " & "#ChoiceText:" & UserPrompt.Item(i) & " " & frmScaleAssistant.txtModulePartEnd
            ' the value of the choice
            txt = txt & " " & "#ChoiceValue:" & Values.Item(i) & " " & frmScaleAssistant.txtModulePartEnd
        Next

        File.WriteLine(txt)
    End Sub

    ''' <summary>
    ''' Appends one row: inner code, name, choice count and date, then a text column and a value
    ''' column for every choice. A correspondence with three choices therefore fills 4 + 6 = 10
    ''' columns.
    ''' </summary>
    Public Sub PutTheValueCorrespondenceIntoTheListView(ByVal objListView As System.Windows.Forms.ListView)
        Dim ListPeak As Integer = 0
        ListPeak = objListView.Items.IndexOf(objListView.Items.Add(InnerCode))
        objListView.Items.Item(ListPeak).SubItems.Add(Me.Name)
        objListView.Items.Item(ListPeak).SubItems.Add(Me.UserPrompt.Count)
        objListView.Items.Item(ListPeak).SubItems.Add(Me.DateSubmitted)

        For i As Integer = 0 To UserPrompt.Count - 1
            objListView.Items.Item(ListPeak).SubItems.Add(Me.UserPrompt.Item(i))
            objListView.Items.Item(ListPeak).SubItems.Add(Me.Values.Item(i))
        Next
    End Sub

    ''' <summary>
    ''' Parses one line from SaveValueCorrespondentToFile. Segments are matched to tags in the order
    ''' below, with the first match winning; the header is skipped and unknown segments are logged
    ''' to ValueCorrespondencesErrorReport. Choice texts and values are appended, so an object that
    ''' already holds choices gets the file's choices after them. The n-th text pairs with the n-th
    ''' value only because the save side writes them alternately.
    ''' </summary>
    Public Sub ReadValueCorrespondenceFromFile(ByVal OneLineFromTheFile As String)

        Dim Word As New List(Of String)

        Dim NumberOfWords As Integer

        Dim DividedOneLineFromTheFile As New List(Of String)

        Dim PeakOfPosition As Integer

        DividedOneLineFromTheFile = frmScaleAssistant.MySplit(OneLineFromTheFile, frmScaleAssistant.txtModulePartEnd)

        NumberOfWords = DividedOneLineFromTheFile.Count

        For j As Integer = 0 To NumberOfWords - 1
            If DividedOneLineFromTheFile.Item(j).Contains(Trim(" #ShortName:")) Then
                ' Zero-based IndexOf plus the tag length plus one gives the one-based Mid start
                ' just past the tag: " #ChoiceText:" at index 0 gives 0 + 13 + 1 = 14.
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #ShortName:") + Len(" #ShortName:") + 1
                Name = Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition)

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #DateSubmitted:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #DateSubmitted:") + Len(" #DateSubmitted:") + 1
                DateSubmitted = CDate(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #InnerCode:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #InnerCode:") + Len(" #InnerCode:") + 1
                InnerCode = CInt(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #HTMLWayOfAppearance:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #HTMLWayOfAppearance:") + Len(" #HTMLWayOfAppearance:") + 1
                HowToAppearInWebPage = CInt(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #ChoiceText:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #ChoiceText:") + Len(" #ChoiceText:") + 1
                UserPrompt.Add(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #ChoiceValue:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #ChoiceValue:") + Len(" #ChoiceValue:") + 1
                ' CInt throws when the value text is not a number, which ends the read part-way
                ' with the earlier fields already set.
                Values.Add(CInt(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition)))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim("#ValCor#" & " ")) Then

            Else
                frmScaleAssistant.ValueCorrespondencesErrorReport.Add(("Το αλφαριθμητικό " & Chr(34) & DividedOneLineFromTheFile.Item(j) & Chr(34) & " δεν κατέστη δυνατό να αναγνωριστεί και απορρίφθηκε!"))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Checks every item in ActiveItems for this inner code and rebuilds both user lists from
    ''' scratch. The two lists stay parallel, with entry i of each describing the same item, in
    ''' ActiveItems order.
    ''' </summary>
    Public Sub FindTheInstancesOfTheValueCorrespondenceInTheActiveItemsList()
        Me.ItemsInnerCodeThatUsesThisValueCorrespodence.Clear()
        Me.ItemsPromptThatUsesThisValueCorrespodence.Clear()

        For j As Integer = 0 To frmScaleAssistant.ActiveItems.Count - 1
            Dim buff As New clsItem
            buff = frmScaleAssistant.ActiveItems(j)
            If buff.ValueCorrespondence = Me.InnerCode Then
                Me.ItemsInnerCodeThatUsesThisValueCorrespodence.Add(buff.InnerCode)
                Me.ItemsPromptThatUsesThisValueCorrespodence.Add(buff.Prompt)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns a sentence listing the prompts of the items that use this correspondence. It picks a
    ''' singular or plural header, adds each prompt followed by a space, then a period, so prompts
    ''' P1 and P2 give the plural header then "P1 P2 .". The period is appended in every case,
    ''' including when no item uses it.
    ''' </summary>
    Public Function ShortReportOfValueCorrespondenceActivity() As String
        Dim txt As String

        Dim MessageSingle As String = "Αυτές οι Πολλαπλές Επιλογές χρησιμοποιούνται στην ερώτηση :"
        Dim MessagePlural As String = "Αυτές οι Πολλαπλές Επιλογές χρησιμοποιούνται στις ερώτησεις :"
        Dim MessageNone As String = "Αυτές οι Πολλαπλές Επιλογές δεν χρησιμοποιούνται σε κάποια ερώτηση."

        txt = ""

        Call FindTheInstancesOfTheValueCorrespondenceInTheActiveItemsList()


        If Me.ItemsInnerCodeThatUsesThisValueCorrespodence.Count = 1 Then
            txt = MessageSingle
        ElseIf Me.ItemsInnerCodeThatUsesThisValueCorrespodence.Count > 1 Then
            txt = MessagePlural
        Else
            txt = MessageNone
        End If

        If Me.ItemsInnerCodeThatUsesThisValueCorrespodence.Count > 0 Then
            For Each word As String In Me.ItemsPromptThatUsesThisValueCorrespodence
                txt = txt & word & " "
            Next
        End If

        txt = txt & "."

        ShortReportOfValueCorrespondenceActivity = txt
    End Function
End Class

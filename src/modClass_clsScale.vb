Public Class clsScaleOrQuestionnairePredecessor
    Inherits clsAppPart

    Dim WhereItemsStart As Int32
    Dim WhereItemCountIsStored As Int32

    Dim S_description As String
    Dim S_itemscode As New List(Of Int32)
    Dim S_itemorderofappearance As New List(Of Int32)
    Dim S_questinnercodethatobtainsthisscale As New List(Of Int32) 'used as foreign keys to distinguish the questionnaires that an item belongs to
    Dim S_questshortnamethatobtainsthisscale As New List(Of String) 'used as foreign keys to distinguish the questionnaires that an item belongs to

    Property QuestionnaireInnerCodeThatObtainsThisScale() As List(Of Int32)
        Get
            Return S_questinnercodethatobtainsthisscale
        End Get
        Set(ByVal value As List(Of Int32))
            S_questinnercodethatobtainsthisscale = value
        End Set
    End Property
    Property QuestionnaireShortNameThatObtainsThisScale() As List(Of String)
        Get
            Return S_questshortnamethatobtainsthisscale
        End Get
        Set(ByVal value As List(Of String))
            S_questshortnamethatobtainsthisscale = value
        End Set
    End Property

    Property ItemOrderOfAppearance() As List(Of Int32)
        Get
            Return S_itemorderofappearance
        End Get
        Set(ByVal value As List(Of Int32))
            S_itemorderofappearance = value
        End Set
    End Property

    Property Description() As String
        Get
            Return S_description
        End Get
        Set(ByVal value As String)
            S_description = value
        End Set
    End Property

    ''' <summary>
    ''' Each call takes one code from the shared counter and advances it: with ScaleIndex 7 the
    ''' scale gets 7 and ScaleIndex becomes 8.
    ''' </summary>
    Public Sub SetInnerCode()
        With frmScaleAssistant
            InnerCode = .ScaleIndex
            .ScaleIndex += 1
        End With
    End Sub
    Private Function SetDataAtPosition(ByVal Position As Int32) As String
        ' This error text is returned for any position outside 0 to 4.
        SetDataAtPosition = "Σφάλμα στη συνάρτηση SetDataAtPosition!!!"
        With frmScaleAssistant
            Select Case Position
                Case Is = 0 'the ListView's first String must be the Scale's Inner Code
                    Return CStr(InnerCode)
                Case Is = 1 'and its second must be the Scale's Short Name
                    Return Name
                Case Is = 2 'the Scale's Description is second next
                    Return Description
                Case Is = 3 'the Scale's Date of Submission 
                    Return CStr(DateSubmitted)
                Case Is = 4 'The number of Scale's items
                    Return CStr(ItemOrderOfAppearance.Count)
            End Select
        End With
    End Function


    ''' <summary>
    ''' Columns 0 to 4 must match SetDataAtPosition. When a position is given, that row must already
    ''' have five subitems.
    ''' </summary>
    Public Sub PutTheScaleIntoTheListView(ByVal objListView As ListView, Optional ByVal Position As Int32 = -1) 'we always use this sub to insert new Scales
        If Position > -1 Then 'if in a certain position (because that position has already a scale previously inserted)
            For i1 = 0 To 4
                objListView.Items(Position).SubItems(i1).Text = SetDataAtPosition(i1)
            Next
        Else 'if not in a certain position (because that has not yet a scale)
            Dim a As Int32
            'This is for adding the Item Inner Code & Item Number in the Instruments ListView at the beginning of its inclusion in the Questonnaire
            a = objListView.Items.IndexOf(objListView.Items.Add(SetDataAtPosition(0))) 'calling lstView.Items.Add(String) for adding the first sub item returns the Position-Index of the added Item
            'after the Position-Index of the Item is returned in 'a', we continue to add the rest of the sub items according to this Item-Index 
            For i1 = 1 To 4
                objListView.Items(a).SubItems.Add(SetDataAtPosition(i1))
            Next i1
        End If
    End Sub
    ''' <summary>
    ''' This comparison ignores order and only checks that every item of this scale occurs somewhere
    ''' in buffer. Two empty lists count as unchanged, and so do [1,1,2] and [1,2,2].
    ''' </summary>
    Private Function ItemSelectionHasChanged(ByVal buffer As clsScale) As Boolean 'in this procedure it is assumed that the items of both compared scales after their comparison
        ItemSelectionHasChanged = False
        'Make sure that both scales (Active Scales & Bufered Scales)
        'if an Scale's correspondent item something is changed it has to be saved on AllScales file
        If ItemOrderOfAppearance.Count <> buffer.ItemOrderOfAppearance.Count Then
            Return True 'if the size of their Items not the same, then their items are not the same
        End If
        Dim ItemIsFound(0 To ItemOrderOfAppearance.Count - 1) As Boolean
        Dim i1, i2 As Int32
        For i1 = 0 To ItemOrderOfAppearance.Count - 1
            ItemIsFound(i1) = False
        Next
        For i1 = 0 To ItemOrderOfAppearance.Count - 1
            For i2 = 0 To buffer.ItemOrderOfAppearance.Count - 1
                If ItemOrderOfAppearance(i1) = buffer.ItemOrderOfAppearance(i2) Then
                    ItemIsFound(i1) = True
                End If
            Next i2
        Next i1
        Dim BEq As Boolean = True
        For i1 = 0 To ItemOrderOfAppearance.Count - 1
            BEq = BEq And ItemIsFound(i1)
        Next i1
        Return Not BEq 'if the truth value of the expression ItemIsFound is negative then it is certain that the items of the compared scales are not the same
    End Function
    Private Function IsTheSameWithScale(ByRef buffer As clsScale, ByVal IsToLookForItemsToo As Boolean) As Boolean
        IsTheSameWithScale = False
        'Make sure that both scales (Active Scales & Bufered Scales) are the same
        If Me.Name = buffer.Name And Me.Description = buffer.Description Then
            IsTheSameWithScale = True
        End If
        ' With the item check on, a difference in items overrides a match on name and description.
        If IsToLookForItemsToo And Me.ItemSelectionHasChanged(buffer) = True Then 'if 2 scales has the same short name but different items selected
            Return False
        End If
        Return IsTheSameWithScale
    End Function
    ''' <summary>
    ''' On a match, position is the index of the matching scale. With no match it ends equal to
    ''' ActiveScales.Count.
    ''' </summary>
    Public Function AlreadyExistInActiveScaleList(ByRef position As Int32, Optional ByVal IsToLookForItemsToo As Boolean = False) As Boolean
        AlreadyExistInActiveScaleList = False
        position = 0
        Dim i1 As Int32
        For i1 = 0 To frmScaleAssistant.ActiveScales.Count - 1
            With frmScaleAssistant
                Dim BuffScale As New clsScale
                BuffScale = .ActiveScales(i1)
                If Me.IsTheSameWithScale(BuffScale, IsToLookForItemsToo) Then
                    Return True
                Else
                    position += 1
                End If
            End With
        Next i1
        Return AlreadyExistInActiveScaleList
    End Function
    ''' <summary>
    ''' Unlike ItemSelectionHasChanged, this comparison is order-sensitive: [1,2] and [2,1] are not
    ''' the same.
    ''' </summary>
    Private Function ItemSelectionIsTheSameWith(ByVal buffer As clsScale) As Boolean
        ItemSelectionIsTheSameWith = True
        'Make sure that both scales (Active Scales & Bufered Scales)
        'if an Scale's correspondent item something is changed it has to be saved on AllScales file
        If buffer.ItemOrderOfAppearance.Count <> ItemOrderOfAppearance.Count Then
            Return False 'if the size of their Items not the same, then their items are not the same
        End If
        Dim i1 As Int32
        For i1 = 0 To ItemOrderOfAppearance.Count - 1
            If ItemOrderOfAppearance(i1) <> buffer.ItemOrderOfAppearance(i1) Then
                Return False 'if any item number is not the same in their correspondent items of both compared scales
            End If
        Next i1
        Return ItemSelectionIsTheSameWith
    End Function
    Public Sub SaveScaleToFile(ByVal File As System.IO.StreamWriter)
        Dim StringToAdd As String
        ' Every field ends with txtModulePartEnd, the same separator ReadScaleFromFile splits on,
        ' so the two must stay in step.
        StringToAdd = "#Scale# " & frmScaleAssistant.txtModulePartEnd
        StringToAdd += " #ShortName:" & Name & " " & frmScaleAssistant.txtModulePartEnd
        StringToAdd += " #DateSubmitted:" & DateSubmitted.ToShortDateString & " " & frmScaleAssistant.txtModulePartEnd
        StringToAdd += " #InnerCode:" & InnerCode & " " & frmScaleAssistant.txtModulePartEnd
        ' The whole scale must fit on one text line, so line breaks in the description are folded
        ' here and restored by OneLineStringToMultipleLine on reading.
        StringToAdd += " #Description:" & frmScaleAssistant.MultiLineStringToOneLine(Me.Description) & " " & frmScaleAssistant.txtModulePartEnd
        ' Items are written in order of appearance, so reading them back keeps that order.
        For Each Item In ItemOrderOfAppearance
            StringToAdd += " #ItemNo:" & Item & " " & frmScaleAssistant.txtModulePartEnd
        Next
        File.WriteLine(StringToAdd)
    End Sub
    Public Sub ReadScaleFromFile(ByVal OneLineFromTheFile As String)
        Dim TheSplit As New List(Of String)
        TheSplit = frmScaleAssistant.MySplit(OneLineFromTheFile, frmScaleAssistant.txtModulePartEnd)
        Dim a1, i1 As Int32
        For i1 = 0 To TheSplit.Count - 1
            ' MySplit trims each segment, so a segment starts with the tag itself and ends with
            ' the value, without the spaces that SaveScaleToFile writes around them.
            If TheSplit(i1).Contains(Trim(" #ShortName:")) Then
                ' IndexOf searches with the leading space, which the trimmed segment lacks, so it
                ' gives -1. For "#ShortName:Abc" Len is 12 and a1 is 12, just past the colon in
                ' 1-based Mid, which gives "Abc".
                a1 = TheSplit(i1).IndexOf(" #ShortName:") + Len(" #ShortName:") + +1
                Me.Name = Mid(TheSplit(i1), a1)
            ElseIf TheSplit(i1).Contains(Trim(" #DateSubmitted:")) Then
                a1 = TheSplit(i1).IndexOf(" #DateSubmitted:") + Len(" #DateSubmitted:") + 1
                Me.DateSubmitted = CDate(Mid(TheSplit(i1), a1))
            ElseIf TheSplit(i1).Contains(Trim(" #InnerCode:")) Then
                a1 = TheSplit(i1).IndexOf(" #InnerCode:") + Len(" #InnerCode:") + 1
                Me.InnerCode = CInt(Mid(TheSplit(i1), a1))
            ElseIf TheSplit(i1).Contains(Trim(" #Description:")) Then
                a1 = TheSplit(i1).IndexOf(" #Description:") + Len(" #Description:") + 1
                Me.Description = frmScaleAssistant.OneLineStringToMultipleLine(Mid(TheSplit(i1), a1))
            ElseIf TheSplit(i1).Contains(Trim(" #ItemNo:")) Then
                a1 = TheSplit(i1).IndexOf(" #ItemNo:") + Len(" #ItemNo:") + 1
                ' Items are appended to whatever the list already holds, in file order, so this
                ' should be called on a scale whose item list is empty.
                Me.ItemOrderOfAppearance.Add(CInt(Mid(TheSplit(i1), a1)))
            ElseIf TheSplit(i1).Contains(Trim("#Scale# ")) Then
                Continue For
            Else
                ' A segment that matches none of the tags is reported, and reading goes on with
                ' the next segment.
                frmScaleAssistant.ValueCorrespondencesErrorReport.Add("Το αλφαριθμητικό """ & TheSplit(i1) & """ δεν κατέστη δυνατό να αναγνωριστεί!")
            End If
        Next
    End Sub
End Class
Public Class clsScale
    Inherits clsScaleOrQuestionnairePredecessor

    ''' <summary>
    ''' The match is made by InnerCode, not by name, and the setter ignores its value.
    ''' </summary>
    Property PositionInActiveList() As Int32 '-1 if it is not found
        Get
            Dim counter As Int32 = 0
            For Each SclCur In Θεματογράφος.frmScaleAssistant.ActiveScales
                If SclCur.InnerCode = Me.InnerCode Then
                    Return counter
                End If
                counter += 1
            Next
            Return -1
        End Get
        Set(ByVal value As Int32)

        End Set
    End Property

    ''' <summary>
    ''' This returns False at the first item whose value correspondence is the null code. An empty
    ''' scale gives True.
    ''' </summary>
    Public Function FindIfAllItemsAreMultipleChoices() As Boolean
        FindIfAllItemsAreMultipleChoices = True
        For Each buffItemInnerCode In ItemOrderOfAppearance
            Dim buffItem As clsItem = frmScaleAssistant.ActiveItems(frmScaleAssistant.FindItemPositionInActiveListFromInnerCode(buffItemInnerCode))

            Dim ItemIsOfMultipleChoiceClass As Boolean = True 'initialization

            If buffItem.ValueCorrespondence = frmScaleAssistant.NullValueCorrespondenceInnerCode Then
                Return False
            Else
                FindIfAllItemsAreMultipleChoices = FindIfAllItemsAreMultipleChoices And ItemIsOfMultipleChoiceClass
            End If
        Next
    End Function

End Class

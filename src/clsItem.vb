''' <summary>
''' Holds one item: its prompt and solution text, the inner code of the value correspondence it
''' uses, and caches of the scales that contain it. All lookups go through the shared ActiveItems,
''' ActiveScales and ActiveValueCorrespondences lists on frmScaleAssistant. SaveItemToFile writes
''' the item as one line of tagged segments separated by txtModulePartEnd, and ReadItemFromFile
''' parses such a line back, so both must use the same tags. SetDataAtPosition turns the item into
''' six display columns, which PutTheItemIntoTheListView adds to or overwrites in a ListView. Scale
''' membership is not stored lastingly: FindTheInstancesOfTheItemInTheActiveScalesList rebuilds it
''' from ActiveScales whenever a column or report needs it.
''' </summary>
Public Class clsItem
    Inherits clsAppPart

    Private I_prompt As String

    Private I_solution As String

    Private I_choices As Integer

    ''' <summary>
    ''' Inner code of the value correspondence this item uses, or
    ''' frmScaleAssistant.NullValueCorrespondenceInnerCode when the item takes an open answer (see
    ''' position 5 of SetDataAtPosition).
    ''' </summary>
    Private I_valuecorrespondence As Integer

    ''' <summary>
    ''' Parallel to the short-name list below: entry i of each describes the same scale.
    ''' FindTheInstancesOfTheItemInTheActiveScalesList clears and refills both, so they are only
    ''' current right after that call.
    ''' </summary>
    Private I_scalesinnercodethatthisitembelog As New List(Of Integer)

    Private I_scalesshortnamethatthisitembelong As New List(Of String)

    Public Property Prompt() As String
        Get
            Return I_prompt
        End Get
        Set(ByVal Value As String)
            I_prompt = Value
        End Set
    End Property

    Public Property Solution() As String
        Get
            Return I_solution
        End Get
        Set(ByVal Value As String)
            I_solution = Value
        End Set
    End Property

    Public Property Choices() As Integer
        Get
            Return I_choices
        End Get
        Set(ByVal Value As Integer)
            I_choices = Value
        End Set
    End Property

    ''' <summary>
    ''' Index of this item in frmScaleAssistant.ActiveItems, found by a linear scan that compares
    ''' inner codes, not references. Returns -1 when no entry matches, and assigning a value has no
    ''' effect.
    ''' </summary>
    Public Property PositionInActiveList() As Integer

        Get
            Dim ctr As Integer = 0
            For Each item As clsItem In frmScaleAssistant.ActiveItems
                If (item.InnerCode = Me.InnerCode) Then
                    Return ctr
                End If
                ctr += 1
            Next
            Return -1
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    Public Property ValueCorrespondence() As Integer
        Get
            ValueCorrespondence = I_valuecorrespondence
        End Get
        Set(ByVal Value As Integer)
            I_valuecorrespondence = Value
        End Set
    End Property

    Public Property ScalesInnerCodeThatObtainsThisItem() As List(Of Integer)
        Get
            ScalesInnerCodeThatObtainsThisItem = I_scalesinnercodethatthisitembelog
        End Get
        Set(ByVal Value As List(Of Integer))
            I_scalesinnercodethatthisitembelog = Value
        End Set
    End Property

    Public Property ScalesShortNameThatObtainsThisItem() As List(Of String)
        Get
            ScalesShortNameThatObtainsThisItem = I_scalesshortnamethatthisitembelong
        End Get
        Set(ByVal Value As List(Of String))
            I_scalesshortnamethatthisitembelong = Value
        End Set
    End Property

    ''' <summary>
    ''' Takes the next number from the counter shared through frmScaleAssistant.ItemIndex and
    ''' advances it by one. Successive calls therefore give consecutive codes. ReadItemFromFile sets
    ''' InnerCode directly and does not move the counter.
    ''' </summary>
    Public Sub SetInnerCode()
        With frmScaleAssistant
            InnerCode = .ItemIndex
            .ItemIndex = .ItemIndex + 1
        End With
    End Sub

    ''' <summary>
    ''' Returns the text of display column Position for the ListView. Any Position outside 0 to 5
    ''' matches no branch and returns the fixed error text assigned first.
    ''' </summary>
    Private Function SetDataAtPosition(ByVal Position As Integer) As String


        SetDataAtPosition = "Σφάλμα στη συνάρτηση SetDataAtPosition!!!"

        ' Positions
        ' 0     InnerCode
        ' 1     ShortName
        ' 2     Prompt
        ' 3     DateSubmitted
        ' 4     Scales that contain the item
        ' 5     Value correspondence

        With frmScaleAssistant
            If Position = 0 Then
                ' InnerCode here and DateSubmitted below are converted to String implicitly; the
                ' date follows the current culture's format.
                SetDataAtPosition = Me.InnerCode
                Exit Function
            End If
            If Position = 1 Then
                SetDataAtPosition = Me.Name
                Exit Function
            End If
            If Position = 2 Then
                SetDataAtPosition = Me.Prompt
                Exit Function
            End If
            If Position = 3 Then
                SetDataAtPosition = Me.DateSubmitted
                Exit Function
            End If
            If Position = 4 Then
                ' Here the scales that contain the item
                Call FindTheInstancesOfTheItemInTheActiveScalesList()

                ' Say none if no scale found
                If (Me.ScalesInnerCodeThatObtainsThisItem.Count = 0) Then
                    SetDataAtPosition = "Καμία"
                    Exit Function
                End If

                Dim Buffer As String

                Buffer = ""
                ' Builds a count followed by the scale names, each framed by dashes: an item in
                ' scales named A and B gives "2 ( - A - B - )". Each name is fetched by looking
                ' its inner code up again in ActiveScales.
                Buffer = CStr(Me.ScalesInnerCodeThatObtainsThisItem.Count) & " ( - "
                For Each ScaleInnerCode As Integer In Me.ScalesInnerCodeThatObtainsThisItem
                    Buffer = Buffer & frmScaleAssistant.ActiveScales(frmScaleAssistant.FindScalePositionInActiveListFromInnerCode(ScaleInnerCode)).Name & " - "
                Next
                Buffer = Buffer & ")"

                SetDataAtPosition = Buffer
                Exit Function
            End If

            If Position = 5 Then
                ' here at Position 5 we have to place corresponding multiple choice level
                If Me.ValueCorrespondence = frmScaleAssistant.NullValueCorrespondenceInnerCode Then
                    ' Null value correspondence case
                    SetDataAtPosition = StringsRepository.txtIsAQuestionWithAnOpenAnswer
                    Exit Function
                End If

                Dim i As Integer
                Dim buffer As clsValueCorrespondence

                ' Locate the value correspondence by inner code in ActiveValueCorrespondences. The
                ' column shows its choice count and its name, so one with five choices named Agree
                ' gives "5 ( Agree )".
                i = frmScaleAssistant.FindValueCorrespondencePositionInActiveListFromInnerCode(Me.ValueCorrespondence)

                buffer = New clsValueCorrespondence

                buffer = frmScaleAssistant.ActiveValueCorrespondences.Item(i)

                SetDataAtPosition = CStr(buffer.UserPrompt.Count) & " ( " & buffer.Name & " )"
                Exit Function

            End If

        End With

    End Function

    ''' <summary>
    ''' Writes the six columns from SetDataAtPosition into a ListView. With Position 0 or more it
    ''' overwrites row Position, which must already have six subitems (SubItems(0) is the row's own
    ''' text). With the default -1 it appends a new row and adds columns 1 to 5 after column 0.
    ''' </summary>
    Public Sub PutTheItemIntoTheListView(ByVal objListView As System.Windows.Forms.ListView, Optional ByVal Position As Integer = -1)
        Dim i As Integer
        If Position > -1 Then
            For i = 0 To 5
                objListView.Items.Item(Position).SubItems(i).Text = Me.SetDataAtPosition(i)
            Next
        Else
            Dim ListPeak As Integer = 0

            ' Items.Add returns the new ListViewItem; IndexOf turns it back into the row index
            ' used to append the remaining subitems.
            ListPeak = objListView.Items.IndexOf(objListView.Items.Add(Me.SetDataAtPosition(0)))

            For i = 1 To 5
                objListView.Items.Item(ListPeak).SubItems.Add(Me.SetDataAtPosition(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parses one line written by SaveItemToFile. The line is split on txtModulePartEnd and each
    ''' segment is matched against the tags in the order below, with the first match winning. The
    ''' "#Item#" header is accepted and ignored. Any other segment is added to
    ''' frmScaleAssistant.ValueCorrespondencesErrorReport instead of stopping the read. Fields whose
    ''' tag is absent keep their current values.
    ''' </summary>
    Public Sub ReadItemFromFile(ByVal OneLineFromTheFile As String)

        Dim Word As New List(Of String)

        Dim NumberOfWords As Integer

        Dim DividedOneLineFromTheFile As New List(Of String)

        Dim PeakOfPosition As Integer

        DividedOneLineFromTheFile = frmScaleAssistant.MySplit(OneLineFromTheFile, frmScaleAssistant.txtModulePartEnd)

        NumberOfWords = DividedOneLineFromTheFile.Count

        For j As Integer = 0 To NumberOfWords - 1
            If DividedOneLineFromTheFile.Item(j).Contains(Trim(" #ShortName:")) Then
                ' IndexOf is zero-based and Mid is one-based, so adding the tag length plus one
                ' points just past the tag. For " #ShortName:" at index 0, 0 + 12 + 1 = 13, and
                ' Mid returns everything after the twelve tag characters.
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #ShortName:") + Len(" #ShortName:") + 1
                Name = Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition)

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #DateSubmitted:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #DateSubmitted:") + Len(" #DateSubmitted:") + 1
                ' CDate parses with the current culture, matching ToShortDateString on the save
                ' side; a text that is not a date throws here.
                DateSubmitted = CDate(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #InnerCode:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #InnerCode:") + Len(" #InnerCode:") + 1
                InnerCode = CInt(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #Prompt:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #Prompt:") + Len(" #Prompt:") + 1
                ' Prompt and Solution were flattened to one line on save;
                ' OneLineStringToMultipleLine restores their line breaks.
                Prompt = frmScaleAssistant.OneLineStringToMultipleLine(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #Solution:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #Solution:") + Len(" #Solution:") + 1
                Solution = frmScaleAssistant.OneLineStringToMultipleLine(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim(" #ValCorInnerCode:")) Then
                PeakOfPosition = DividedOneLineFromTheFile.Item(j).IndexOf(" #ValCorInnerCode:") + Len(" #ValCorInnerCode:") + 1
                ValueCorrespondence = CInt(Mid(DividedOneLineFromTheFile.Item(j), PeakOfPosition))

            ElseIf DividedOneLineFromTheFile.Item(j).Contains(Trim("#Item#" & " ")) Then

            Else
                frmScaleAssistant.ValueCorrespondencesErrorReport.Add(("Το αλφαριθμητικό " & Chr(34) & DividedOneLineFromTheFile.Item(j) & Chr(34) & " δεν κατέστη δυνατό να αναγνωριστεί!"))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the item as a single line: a "#Item#" header and six tagged fields, each followed by
    ''' a space and txtModulePartEnd. The tag spellings must match those ReadItemFromFile looks for.
    ''' Prompt and Solution are flattened so that a line break inside them cannot split the record.
    ''' </summary>
    Public Sub SaveItemToFile(ByVal File As System.IO.StreamWriter)
        Dim txt As String

        ' Let's have an theoritical question
        txt = "#Item#" & " " & frmScaleAssistant.txtModulePartEnd
        ' common concept. The programmer can give a name
        txt = txt & " " & "#ShortName:" & Name & " " & frmScaleAssistant.txtModulePartEnd
        ' the date which the item is caracterised finished
        txt = txt & " " & "#DateSubmitted:" & DateSubmitted.ToShortDateString & " " & frmScaleAssistant.txtModulePartEnd
        ' indicates its unique identity, because the same item might belong to more than one scale
        txt = txt & " " & "#InnerCode:" & InnerCode & " " & frmScaleAssistant.txtModulePartEnd
        ' the prompt is the actual question
        txt = txt & " " & "#Prompt:" & frmScaleAssistant.MultiLineStringToOneLine(Prompt) & " " & frmScaleAssistant.txtModulePartEnd
        ' the solution is the countersigned answer of the question
        txt = txt & " " & "#Solution:" & frmScaleAssistant.MultiLineStringToOneLine(Solution) & " " & frmScaleAssistant.txtModulePartEnd
        ' the value correspondence
        txt = txt & " " & "#ValCorInnerCode:" & ValueCorrespondence & " " & frmScaleAssistant.txtModulePartEnd

        ' Write the item to the stream
        File.WriteLine(txt)
    End Sub


    ''' <summary>
    ''' Searches ActiveItems for an item with the same Prompt and Solution (ordinal, case-sensitive
    ''' comparison), and also the same ValueCorrespondence when asked. On True, position holds the
    ''' index of the first match; on False, it ends equal to ActiveItems.Count. An item already in
    ''' the list matches itself.
    ''' </summary>
    Public Function AlreadyExistInActiveItemList(ByRef position As Integer, Optional ByVal CheckValueCorrespondenceAsWell As Boolean = False) As Boolean

        AlreadyExistInActiveItemList = False
        Dim buffer As clsItem

        position = 0

        For i As Integer = 0 To frmScaleAssistant.ActiveItems.Count - 1
            buffer = New clsItem

            buffer = frmScaleAssistant.ActiveItems.Item(i)

            If CheckValueCorrespondenceAsWell = False Then
                If String.Equals(Me.Prompt, buffer.Prompt) And String.Equals(Me.Solution, buffer.Solution) Then
                    Return True
                End If
            ElseIf CheckValueCorrespondenceAsWell = True Then
                If String.Equals(Me.Prompt, buffer.Prompt) And String.Equals(Me.Solution, buffer.Solution) And Me.ValueCorrespondence = buffer.ValueCorrespondence Then
                    Return True
                End If
            End If

            position += 1
        Next

    End Function

    ''' <summary>
    ''' Checks every scale in ActiveScales for this item's inner code in its ItemOrderOfAppearance
    ''' and rebuilds both scale lists from scratch. Clearing first keeps repeated calls from adding
    ''' duplicates. The lists follow the order of ActiveScales.
    ''' </summary>
    Public Sub FindTheInstancesOfTheItemInTheActiveScalesList()
        Me.ScalesInnerCodeThatObtainsThisItem.Clear()
        Me.ScalesShortNameThatObtainsThisItem.Clear()

        For Each Scale As clsScale In frmScaleAssistant.ActiveScales
            If Scale.ItemOrderOfAppearance.Contains(Me.InnerCode) Then
                Me.ScalesInnerCodeThatObtainsThisItem.Add(Scale.InnerCode)
                Me.ScalesShortNameThatObtainsThisItem.Add(Scale.Name)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds a sentence naming the scales that contain this item. It picks a singular or plural
    ''' header from StringsRepository, then appends the names joined with ", " and ends with a
    ''' period, so scales A, B and C give the plural header then "A, B, C.". With no scale, only the
    ''' not-related text is returned, with no names or period.
    ''' </summary>
    Public Function ShortReportOfItemActivity() As String
        Call Me.FindTheInstancesOfTheItemInTheActiveScalesList()

        Dim Txt As String

        For Each num As Integer In Me.ScalesInnerCodeThatObtainsThisItem
            Dim buff As New clsScale
            buff = frmScaleAssistant.ActiveScales(frmScaleAssistant.FindScalePositionInActiveListFromInnerCode(num))
        Next

        If Me.ScalesInnerCodeThatObtainsThisItem.Count = 1 Then
            Txt = StringsRepository.txtItemMessageSingle
        ElseIf Me.ScalesInnerCodeThatObtainsThisItem.Count > 1 Then
            Txt = StringsRepository.txtItemMessagePlural
        Else
            Txt = StringsRepository.txtItemIsNotRelated
        End If

        If Me.ScalesInnerCodeThatObtainsThisItem.Count > 0 Then
            For i As Integer = 0 To Me.ScalesShortNameThatObtainsThisItem.Count - 2
                Txt = Txt & Me.ScalesShortNameThatObtainsThisItem.Item(i) & ", "
            Next
            ' The last name is indexed with the inner-code count, which equals the short-name
            ' count because both lists are filled together.
            Txt = Txt & Me.ScalesShortNameThatObtainsThisItem.Item(Me.ScalesInnerCodeThatObtainsThisItem.Count - 1) & "."
        End If

        ShortReportOfItemActivity = Txt

    End Function

End Class

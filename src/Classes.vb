''' <summary>
''' Implements IComparer to sort by a selected ListView column.
''' </summary>
Public Class clsListviewSorter
    Implements IComparer
    ' The column number to compare.
    Private m_ColumnNumber As Integer

    ' The sort order for this column.
    Private m_SortOrder As Windows.Forms.SortOrder

    ' Make a SortByColumn comparer.
    Public Sub New(ByVal column_number As Integer, ByVal sort_order As Windows.Forms.SortOrder)
        ' Index 0 is the item's own text; subitems start at 1.
        m_ColumnNumber = column_number
        m_SortOrder = sort_order
    End Sub

    ' Compare the items in the appropriate column
    ' for objects x and y.
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' The ListView passes its items here, so x and y are expected to be ListViewItem.
        Dim item_x As System.Windows.Forms.ListViewItem = x


        Dim string_x As String
        ' A row with fewer subitems than the column compares as an empty string. An empty string
        ' is neither numeric nor a date, so it falls to text comparison and sorts first when
        ' ascending.
        If item_x.SubItems.Count <= m_ColumnNumber Then
            string_x = ""
        Else
            string_x = item_x.SubItems(m_ColumnNumber).Text
        End If


        Dim item_y As Windows.Forms.ListViewItem = y


        Dim string_y As String
        If item_y.SubItems.Count <= m_ColumnNumber Then
            string_y = ""
        Else
            string_y = item_y.SubItems(m_ColumnNumber).Text
        End If


        If m_SortOrder = SortOrder.Ascending Then
            ' Both values must be numeric to compare as numbers, so "9" sorts before "12" rather
            ' than after. A mixed pair falls through to date or text comparison.
            If IsNumeric(string_x) And IsNumeric(string_y) Then
                Return CDbl(string_x).CompareTo(CDbl(string_y))
            ElseIf IsDate(string_x) And IsDate(string_y) Then
                Return Date.Parse(string_x).CompareTo(Date.Parse(string_y))
            Else
                Return String.Compare(string_x, string_y)
            End If
        Else

            If IsNumeric(string_x) And IsNumeric(string_y) Then
                ' Descending swaps the operands instead of negating the result, so the same three
                ' value kinds apply in reverse.
                Return CDbl(string_y).CompareTo(CDbl(string_x))
            ElseIf IsDate(string_x) And IsDate(string_y) Then
                Return Date.Parse(string_y).CompareTo(Date.Parse(string_x))
            Else
                Return String.Compare(string_y, string_x)
            End If
        End If
    End Function
End Class
'this class is not used in this project - it is used in other projects that
'need similar data and methods 
Public Class clsAppPart
  'module for Applicaion parts code and name
  Private A_inner_code As Integer
  Private A_date_inner As DateTime
  Private A_allready_in_application As Boolean = False
  Private A_name As String = ""
  Public Property Name() As String
      Get
          Return A_name
      End Get
      Set(ByVal value As String)
          A_name = value
      End Set
  End Property
  Public Property InnerCode() As Integer
      Get
          Return A_inner_code
      End Get
      Set(ByVal value As Integer)
          A_inner_code = value
      End Set
  End Property
  Public Property DateSubmitted() As DateTime
      Get
          Return A_date_inner
      End Get
      Set(ByVal value As DateTime)
          A_date_inner = value
      End Set
  End Property
  Public Property AllReadyInApplication() As Boolean
      Get
          Return A_allready_in_application
      End Get
      Set(ByVal value As Boolean)
          A_allready_in_application = value
      End Set
  End Property
End Class 'clsAppPart

''' <summary>
''' The editor that opened the symbols palette; frmScaleAssistant.FormThatCallForMathematicalFormulas
''' holds one of these values.
''' </summary>
Public Enum FormThatAsksForAMathematicalExpression
    SelectOptionsScale = 1
    SelectCreateNewItem = 2
    SelectOptionType = 9
    CreateANewMultiItemScale = frmScaleAssistant.IdMultipleItems
End Enum

''' <summary>
''' The field of that editor that was clicked last; frmScaleAssistant.PartOfTheFormThatGetFocus
''' holds one of these values.
''' </summary>
Public Enum SelectedObjectOnWhichTheUserClicks
    txtItemPrompt = 0
    txtScaleOrQuestionnaireLongName = 2
    txtScaleOrQuestionnaireDescription = 3
    txtOption1 = 7
    txtOption2 = 8
    txtOption3 = 9
    txtOption4 = frmScaleAssistant.IdNewValueCorrespondenceOption4
    txtOption5 = frmScaleAssistant.IdNewValueCorrespondenceOption5
    txtOption6 = frmScaleAssistant.IdNewValueCorrespondenceOption6
    txtOption7 = frmScaleAssistant.IdNewValueCorrespondenceOption7
    txtOption8 = frmScaleAssistant.IdNewValueCorrespondenceOption8
    txtOption9 = frmScaleAssistant.IdNewValueCorrespondenceOption9
    txtOption10 = 16
    txtSolutionOfTheExercise = frmScaleAssistant.IdNewItemSolution
    txtNewItemShortName = frmScaleAssistant.IdNewItemShortName
    txtValCorrShortName = frmScaleAssistant.IdNewValueCorrespondenceShortName
    txtNameOfMultipleItemsScales = frmScaleAssistant.IdMultipleItemsName
    dgrMultipleItems = frmScaleAssistant.IdMultipleItemsDataGrid
End Enum

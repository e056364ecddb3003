' Holds the main window's form-wide state: display colours and letter size, the active lists of
' value correspondences, items and scales, an undo history with its counters, numeric type ids,
' buffers for file data, lists of pending replacements and deletions, and error-report lists. The
' constructor only runs the designer's InitializeComponent. Dispose frees the designer's component
' container before the base form cleans up. Most fields are public, so code outside the form can
' read and set them directly.
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Colors & Fonts --------------------------------------------------------------------------------------------
    Public ColorOfEmptyTextBox As Color = Color.Azure
    Public ColorOfTheBackground As Color = Color.Lavender
    Public ColorOfTheFont As Color = Color.MidnightBlue
    Public ColorOfTheButtonsAndColumns As Color = Color.LightSteelBlue
    Public ColorofTheListBackground As Color = Color.WhiteSmoke
    ''' <summary>
    ''' This is a Brush rather than a Color, so it can be passed straight to fill-drawing calls.
    ''' </summary>
    Public ColorOfTheSelectedLine As Brush = Brushes.YellowGreen
    '------------------------------------------------------------------------------------------------------------

    Public LetterSize As Integer = 10

    ''' <summary>
    ''' These three lists start empty and hold the objects currently being edited.
    ''' </summary>
    Public ActiveValueCorrespondences As New List(Of clsValueCorrespondence)
    Public ActiveItems As New List(Of clsItem)
    Public ActiveScales As New List(Of clsScale)
    Public HistoryOfChanges As New List(Of clsHistoryItem)
    Public MaxHistoryMemory As Integer = 10


    ''' <summary>
    ''' Both counters start at zero, matching the empty history list.
    ''' </summary>
    Public HistoryPosition As Integer = 0
    Public BackSteps As Integer = 0

    Public KeepBackupFiles As Boolean = True
    Public UserWishToSeeMessagesAtPopUpWindow As Boolean = True

    ''' <summary>
    ''' These are private fields holding True and False, not constants, so assignments can still
    ''' change them.
    ''' </summary>
    Private ChangeLine As Boolean = True
    Private DoNotChangeLine As Boolean = False
    Public IsToModifyTheItemFromfrmItemSummary As Boolean = False
    Public NullValueCorrespondenceInnerCode As Integer = -1


    ''' <summary>
    ''' An upper bound of 10 gives each array 11 slots, indexed 0 to 10, all Nothing until filled.
    ''' </summary>
    Private SmallLetters(10) As String
    Private BigLetters(10) As String
    Private SmallGrLetters(10) As String
    Private BigGrLetters(10) As String
    Private SmallLatin(10) As String
    Private BigLatin(10) As String


    ''' <summary>
    ''' The type ids are distinct: 1, 2, 3, 4 and 6, with the vertical variant at 6.
    ''' </summary>
    Public IdTypeValCorr As Integer = 1
    Public IdTypeVerticalValCorr As Integer = 6
    Public IdTypeItem As Integer = 2
    Public IdTypeSubscale As Integer = 3
    Public IdTypeScale As Integer = 4

    Public CanCloseApplication As Boolean = True
    Public SaveAlsoPreferencesWithSaveFile As Boolean = True
    ''' <summary>
    ''' All four dictionaries are keyed by string and start empty.
    ''' </summary>
    Public Difficulties As New Dictionary(Of String, Integer)
    Public WayOfExportValCorrToHTML As New Dictionary(Of String, Integer)
    Public MathematicalSymbols As New Dictionary(Of String, Integer)
    Public MathematicalSymbolsToCheckAtItemPrompt As New Dictionary(Of String, Integer)

    Public ValueCorrespondenceToFileString As New List(Of String)
    Public ItemToFileString As New List(Of String)
    Public ScaleToFileString As New List(Of String)

    ''' <summary>
    ''' These private lists are kept apart from the Active lists above.
    ''' </summary>
    Private FileVarCorr As New List(Of clsValueCorrespondence)
    Private FileItems As New List(Of clsItem)
    Private FileScales As New List(Of clsScale)
    Public CurrentlyOpenFile As String = ""

    Private ScaleWithAnItemToChange As New List(Of Integer)
    Private PositionOfTheItemToChangeInThatScale As New List(Of Integer)
    Private NewItemInnerCodeToPutInstead As New List(Of Integer)
    Private ItemWithAValueCorrespondenceToChange As New List(Of Integer)
    Private NewValueCorrespondenceInnerCodeToPutInstead As New List(Of Integer)
    Private DeletedValCor As New List(Of clsValueCorrespondence)
    Private DeletedItems As New List(Of clsItem)
    Private DeletedScales As New List(Of clsScale)

    Public ValueCorrespondencesErrorReport As New List(Of String)
    Public ItemsErrorReport As New List(Of String)
    Public ScalesErrorReport As New List(Of String)
    Public SaveProcedureErrorReport As New List(Of String)
    ''' <summary>
    ''' These marker strings are public fields, so they can be changed at run time.
    ''' </summary>
    Public txtChangeLine As String = " &line& "
    Public txtModulePartEnd As String = "#&#"

    ''' <summary>
    ''' RGB packs the colour as red + green*256 + blue*65536, here 159 + 57088 + 14548992 =
    ''' 14606239.
    ''' </summary>
    Private Cellcolor As Integer = RGB(159, 223, 222)
    Public ListOfMessages As New List(Of String)
    Public PreDefinedNullNumericChoice As Integer = -1000000
    Public DataGridCharacter As Integer = 1
    Private ListOfValueCorrespondences As New List(Of clsValueCorrespondence)
    Public RandomCopyIsDone As Boolean = False
    Public RandomCopyNumber As Integer = 0

    Private m_SortingColumn As ColumnHeader
    Public ItemIndex As Integer = 0
    Public ValCorrIndex As Integer = 0
    Public ScaleIndex As Integer = 0
    Public ValueCorrespondenceToRemember As Integer = -1
    Public TheFreeChoiceIsTheDefault As Boolean = False
    ''' <summary>
    ''' Fields without an initializer start at 0 for Integer and at Nothing, not "", for String.
    ''' </summary>
    Public ModifiedItemInnerCode As Integer
    Public ValueCorrespondenceToModifyInnerCode As Integer
    Public MessageBoxIsDone As Boolean = False
    Public MessageBoxResult As Integer
    Public IdPosition As Integer = 0
    Public AboutWindowIsDone As Boolean = False
    Public LowerLimitOfLists As Integer
    Public TotalValueCorrespondencesInTheFile As Integer
    Public TotalItemsInTheFile As Integer
    Public TotalScalesInTheFile As Integer
    Public LinesWithGeneralProblem As Integer
    Public txtVBScriptToExecuteForOnlyItemDocumentOption As String
    Public txtVBScriptToExecuteForHierarhicalDocumentOption As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose runs even if freeing the components throws.
        Try
            ' When disposing is False, the component container is left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

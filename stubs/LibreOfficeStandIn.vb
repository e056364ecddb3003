' The LibreOffice stand-in. Θεματογράφος writes its Writer documents by COM automation of
' LibreOffice, which this machine cannot automate; this library answers the same calls instead.
' CreateObject("com.sun.star.ServiceManager") finds ServiceManager by its ProgId, and from it the
' program reaches a desktop, new text documents, their text, cursors and embedded formulas. Only
' the members the program calls are here. A document keeps what the program puts into it (strings,
' paragraph breaks, and each embedded formula's Formula text where it was inserted) and writes it,
' each time it grows, to its own plain text file "Untitled N.txt" in the folder that the
' environment variable LIBREOFFICE_STANDIN_FOLDER names (the system temp folder when it is unset).

<System.Runtime.InteropServices.ProgId("com.sun.star.ServiceManager")>
Public Class ServiceManager

    Public Function createInstance(ByVal ServiceName As String) As Object
        Select Case ServiceName
            Case "com.sun.star.frame.Desktop"
                Return New Desktop
            Case "com.sun.star.reflection.CoreReflection"
                Return New CoreReflection
        End Select
        Return Nothing
    End Function

End Class

Public Class CoreReflection

    ''' <summary>
    ''' The value of an enum constant named in full, e.g. "com.sun.star.text.WrapTextMode.PARALLEL".
    ''' </summary>
    Public Function getByHierarchicalName(ByVal Name As String) As Object
        Dim LastDot As Integer = Name.LastIndexOf("."c)
        Dim EnumType As Type = GetType(CoreReflection).Assembly.GetType(GetType(CoreReflection).Namespace & "." & Name.Substring(0, LastDot), True)
        Return [Enum].Parse(EnumType, Name.Substring(LastDot + 1))
    End Function

End Class

Public Class Desktop

    ''' <summary>"private:factory/swriter" gives a new, empty text document.</summary>
    Public Function loadComponentFromURL(ByVal URL As String, ByVal TargetFrameName As String, ByVal SearchFlags As Integer, ByVal Arguments As Object()) As Object
        If URL = "private:factory/swriter" Then Return New TextDocument
        Return Nothing
    End Function

End Class

Public Class TextDocument

    Public ReadOnly Property Text As New Text

    Public Function createInstance(ByVal ServiceName As String) As Object
        If ServiceName = "com.sun.star.text.TextEmbeddedObject" Then Return New TextEmbeddedObject(Text)
        Return Nothing
    End Function

End Class

''' <summary>
''' The document's text: a row of parts, each a string or an embedded object, kept in its file.
''' </summary>
Public Class Text

    Private ReadOnly Parts As New List(Of Object)
    Private ReadOnly FileName As String

    Public Sub New()
        Dim Folder As String = Environment.GetEnvironmentVariable("LIBREOFFICE_STANDIN_FOLDER")
        If String.IsNullOrEmpty(Folder) Then Folder = Path.GetTempPath()
        Dim N As Integer = 1
        Do While File.Exists(Path.Combine(Folder, "Untitled " & N & ".txt"))
            N += 1
        Loop
        FileName = Path.Combine(Folder, "Untitled " & N & ".txt")
        Save()
    End Sub

    ''' <summary>A cursor at the start of the text.</summary>
    Public Function createTextCursor() As TextCursor
        Return New TextCursor
    End Function

    ' The cursor never holds a selection, so Absorb has nothing to replace.
    Public Sub insertString(ByVal Cursor As TextCursor, ByVal Text As String, ByVal Absorb As Boolean)
        Insert(Cursor, Text)
    End Sub

    ''' <summary>Control character 0 is a paragraph break.</summary>
    Public Sub insertControlCharacter(ByVal Cursor As TextCursor, ByVal ControlCharacter As Integer, ByVal Absorb As Boolean)
        If ControlCharacter = 0 Then Insert(Cursor, vbLf)
    End Sub

    Public Sub insertTextContent(ByVal Cursor As TextCursor, ByVal Content As Object, ByVal Absorb As Boolean)
        Insert(Cursor, Content)
    End Sub

    ''' <summary>Ends the last paragraph with a paragraph break; the cursor stays where it is.</summary>
    Public Sub appendParagraph(ByVal Properties As Object())
        Parts.Add(vbLf)
        Save()
    End Sub

    Private Sub Insert(ByVal Cursor As TextCursor, ByVal Part As Object)
        Parts.Insert(Cursor.Position, Part)
        Cursor.Position += 1
        Save()
    End Sub

    ''' <summary>Writes the text to the document's file, each formula as its Formula text.</summary>
    Friend Sub Save()
        Dim Written As New System.Text.StringBuilder
        For Each Part As Object In Parts
            If TypeOf Part Is TextEmbeddedObject Then
                Written.Append(CType(Part, TextEmbeddedObject).getEmbeddedObject().Formula)
            Else
                Written.Append(Part)
            End If
        Next
        File.WriteAllText(FileName, Written.ToString())
    End Sub

End Class

Public Class TextCursor

    ''' <summary>Where the next part goes in, counted in parts of the text.</summary>
    Friend Position As Integer

    Public Property CharWeight As Single
    Public Property ParaAdjust As Integer

    ' The cursor never holds a selection: it is always collapsed.
    Public Sub collapseToEnd()
    End Sub

End Class

Public Class TextEmbeddedObject

    Private ReadOnly Model As FormulaModel

    Friend Sub New(ByVal Owner As Text)
        Model = New FormulaModel(Owner)
    End Sub

    Public Property CLSID As String
    Public Property TextWrap As com.sun.star.text.WrapTextMode
    Public Property AnchorType As com.sun.star.text.TextContentAnchorType

    Public Function getEmbeddedObject() As FormulaModel
        Return Model
    End Function

End Class

''' <summary>The model of an embedded formula; setting its Formula rewrites the document's file.</summary>
Public Class FormulaModel

    Private ReadOnly Owner As Text
    Private FormulaText As String = ""

    Friend Sub New(ByVal Owner As Text)
        Me.Owner = Owner
    End Sub

    Public Property Formula As String
        Get
            Return FormulaText
        End Get
        Set(ByVal Value As String)
            FormulaText = Value
            Owner.Save()
        End Set
    End Property

End Class

Namespace com.sun.star.text

    Public Enum WrapTextMode
        NONE
        THROUGH
        PARALLEL
        DYNAMIC
        LEFT
        RIGHT
    End Enum

    Public Enum TextContentAnchorType
        AT_PARAGRAPH
        AS_CHARACTER
        AT_PAGE
        AT_FRAME
        AT_CHARACTER
    End Enum

End Namespace

' Stand-in for FastColoredTextBox, which no package registry serves for .NET Framework here: a
' read-only multi-line text box with the members that the program's designer sets.

Namespace FastColoredTextBoxNS
    Public Enum Language
        Custom
        HTML
    End Enum

    Public Class ServiceColors
    End Class

    Public Class FastColoredTextBox
        Inherits TextBox
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>
        ''' Starts read-only here, unlike FastColoredTextBox, which is editable unless ReadOnly is
        ''' set.
        ''' </summary>
        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Both
            WordWrap = False
        End Sub

        Public Property AutoCompleteBracketsList As Char()
        Public Property AutoIndentCharsPatterns As String
        Public Property AutoScrollMinSize As Size
        Public Property BackBrush As Brush
        Public Property CharHeight As Integer
        Public Property CharWidth As Integer
        Public Property CommentPrefix As String
        Public Property DisabledColor As Color
        Public Property IsReplaceMode As Boolean
        ''' <summary>
        ''' Language is only stored in this stub, while FastColoredTextBox highlights syntax
        ''' according to it.
        ''' </summary>
        Public Property Language As Language
        Public Property LeftBracket As Char
        Public Property LeftBracket2 As Char
        Public Property RightBracket As Char
        Public Property RightBracket2 As Char
        Public Property LineNumberColor As Color
        Public Property Paddings As Padding
        Public Property SelectionColor As Color
        Public Property ServiceColors As ServiceColors
        Public Property ShowFoldingLines As Boolean
        Public Property ShowLineNumbers As Boolean
        Public Property Zoom As Integer

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

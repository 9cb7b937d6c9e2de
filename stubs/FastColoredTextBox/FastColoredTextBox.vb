' Stand-in for the FastColoredTextBox control (package FCTB, not served here): a plain
' multiline text editor built on TextBox, with only the members that Dorvevan sets and calls.
' It does no syntax colouring; the colour, bracket and language settings are only kept.
Namespace Global.FastColoredTextBoxNS

    Public Enum Language
        CSharp
        HTML
    End Enum

    Public Class TextChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class FastColoredTextBox
        Inherits TextBox
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>Raised on every change of the text.</summary>
        Public Shadows Event TextChanged As EventHandler(Of TextChangedEventArgs)

        Public Property AutoScrollMinSize As Size
        Public Property AutoValidate As AutoValidate
        Public Property BackBrush As Brush
        Public Property BookmarkColor As Color
        Public Property CharHeight As Integer
        Public Property CharWidth As Integer
        Public Property CommentPrefix As String
        Public Property DisabledColor As Color
        Public Property IsReplaceMode As Boolean
        Public Property Language As Language
        Public Property LeftBracket As Char
        Public Property LeftBracket2 As Char
        Public Property RightBracket As Char
        Public Property RightBracket2 As Char
        Public Property Paddings As Padding
        Public Property SelectionColor As Color
        Public Property Zoom As Integer = 100

        Public Sub New()
            Multiline = True
            AcceptsTab = True
            WordWrap = False
            ScrollBars = ScrollBars.Both
            ' No TextBox menu of its own: a right click shows only the ContextMenuStrip set on it.
            ContextMenu = Nothing
            Font = New Font(FontFamily.GenericMonospace, 9.75!)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent TextChanged(Me, New TextChangedEventArgs())
        End Sub

        ''' <summary>
        ''' Mono registers no shortcut keys for the items of a ContextMenuStrip that were set while
        ''' its layout was suspended (as the designer does), so the editor hands them on itself.
        ''' </summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If ContextMenuStrip IsNot Nothing Then
                For Each item As ToolStripMenuItem In ContextMenuStrip.Items.OfType(Of ToolStripMenuItem)()
                    If item.Enabled AndAlso item.ShortcutKeys = keyData Then
                        item.PerformClick()
                        Return True
                    End If
                Next
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        ''' <summary>Mono's SelectAll selects nothing while the caret stands after a closing line break.</summary>
        Public Shadows Sub SelectAll()
            [Select](0, TextLength)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

' Stand-in for the Janus Windows controls, which no package registry serves: plain Windows Forms
' controls with only the members that the program's designer files set and its code reads.

Namespace Janus.Windows.UI
    Public Enum VisualStyle
        Standard
        Office2003
        Office2010
    End Enum

    Public Enum Appearance
        Normal
        FlatBorderless
    End Enum

    Public Enum BorderStyle
        None
        [Default]
    End Enum
End Namespace

Namespace Janus.Windows.UI.Tab
    Public Enum PageBorder
        [Default]
        Flat
    End Enum

    ''' <summary>A tab control whose pages are UITabPage.</summary>
    Public Class UITab
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize

        Public Property PageBorder As PageBorder
        Public Property UseThemes As Boolean

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UITabPage
        Inherits TabPage

        Public Property Key As String
        Public Property AllowClose As Boolean = True

        ''' <summary>True when this page is the one its tab control shows; setting True shows it.</summary>
        Public Property Selected As Boolean
            Get
                Dim owner = TryCast(Parent, TabControl)
                Return owner IsNot Nothing AndAlso owner.SelectedTab Is Me
            End Get
            Set(value As Boolean)
                Dim owner = TryCast(Parent, TabControl)
                If value AndAlso owner IsNot Nothing Then owner.SelectedTab = Me
            End Set
        End Property
    End Class
End Namespace

Namespace Janus.Windows.EditControls
    Public Class UIButton
        Inherits Button

        Public Property Appearance As Janus.Windows.UI.Appearance
        ''' <summary>
        ''' Appearance and VisualStyle are only stored in this stub, while Janus controls draw
        ''' themselves according to them.
        ''' </summary>
        Public Property VisualStyle As Janus.Windows.UI.VisualStyle
        Public Property ImageSize As Size
        Public Property ToolTipText As String
        Public Property FlatBorderColor As Color
    End Class

    Public Class ProgressFormatStyle
        Public Property BackColor As Color
        Public Property ForeColor As Color
    End Class

    Public Class UIProgressBar
        Inherits ProgressBar

        Public Shadows Property BorderStyle As Janus.Windows.UI.BorderStyle
        Public Property VisualStyle As Janus.Windows.UI.VisualStyle
        ''' <summary>
        ''' ShowPercentage is only stored here, while the Janus bar writes the percentage on itself
        ''' when it is True.
        ''' </summary>
        Public Property ShowPercentage As Boolean
        Public Property UseThemes As Boolean
        Public ReadOnly Property ProgressFormatStyle As New ProgressFormatStyle
    End Class
End Namespace

Namespace Janus.Windows.GridEX.EditControls
    Public Class EditBox
        Inherits TextBox
    End Class
End Namespace

Namespace Janus.Windows.Ribbon
    Public Class RibbonContextMenu
        Inherits ContextMenuStrip

        Public Sub New(container As System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub
    End Class
End Namespace

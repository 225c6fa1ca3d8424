' Stand-in for the ComponentOne WinForms controls the page's designer uses (no registry here serves
' them): thin Windows Forms controls with only the members that the designer and the page set or call.

Namespace C1.Win.C1Command

    Public Enum TabStyleEnum
        Standard
    End Enum

    Public Enum VisualStyle
        Office365Colorful
    End Enum

    Public Class C1DockingTab
        Inherits TabControl
        Implements ISupportInitialize

        ''' <summary>
        ''' These style properties are only stored in this stub and change nothing on screen, unlike
        ''' ComponentOne's tab control, which draws by them.
        ''' </summary>
        Public Property TabsSpacing As Integer
        Public Property TabStyle As TabStyleEnum
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBase As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage

        Public Property CaptionText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
    End Class

End Namespace

Namespace C1.Win.C1SuperTooltip

    Public Class C1SuperLabel
        Inherits Label
    End Class

End Namespace

Namespace C1.Win.C1Input

    Public Enum VisualStyle
        Office2010Blue
    End Enum

    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Property BorderColor As Color
        Public Property TextDetached As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1Button
        Inherits Button
        Implements ISupportInitialize

        Public Property VisualStyleBaseStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace C1.Win.C1List

    Public Enum DataModeEnum
        AddItem
    End Enum

    Public Enum LineStyleEnum
        None
    End Enum

    Public Enum VisualStyle
        Office2010Black
    End Enum

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Property PageSettings As System.Drawing.Printing.PageSettings
    End Class

    Public Class RowDivider
        Public Property Style As LineStyleEnum
    End Class

    ''' <summary>
    ''' A one-column list filled by AddItem.
    ''' </summary>
    Public Class C1List
        Inherits ListBox
        Implements ISupportInitialize

        Public Property AddItemSeparator As Char
        Public Property Caption As String
        Public Property DataMode As DataModeEnum
        Public Property DeadAreaBackColor As Color
        Public ReadOnly Property Images As New List(Of Image)
        Public Property MatchEntryTimeout As Long
        Public ReadOnly Property PreviewInfo As New PreviewInfo()
        Public ReadOnly Property PrintInfo As New PrintInfo()
        Public ReadOnly Property RowDivider As New RowDivider()
        Public Property RowSubDividerColor As Color
        Public Property ShowHeaderCheckBox As Boolean
        Public Property VisualStyle As VisualStyle
        Public Property PropBag As String
        Public Property ColumnHeaders As Boolean
        Public Property ExtendRightColumn As Boolean

        ''' <summary>
        ''' Adds the whole string as one item and ignores AddItemSeparator, whereas the ComponentOne
        ''' list splits the string into columns at that separator.
        ''' </summary>
        Public Sub AddItem(ByVal item As String)
            Items.Add(item)
        End Sub

        Public Sub ClearItems()
            Items.Clear()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

' Stands in for Infragistics.Win.UltraWinEditors (Infragistics): text editor, combo editor with
' DataValue/DisplayText items and Value, and picture box, on the WinForms controls they resemble.
Namespace Infragistics.Win.UltraWinEditors

    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize

        Public Property Appearance As Appearance
        Public Property StyleSetName As String
        Public Property TextRenderingMode As TextRenderingMode

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down list of ValueListItems: it shows their DisplayText, Value is the DataValue of
    ''' the selected item (Nothing when none), and ValueChanged is raised when the selection changes.
    ''' </summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize

        Private lastIndex As Integer = -1

        Public Sub New()
            MyBase.DropDownStyle = ComboBoxStyle.DropDownList
            Items = New ValueListItemsCollection(MyBase.Items)
        End Sub

        Public Event ValueChanged As EventHandler

        Public Shadows ReadOnly Property Items As ValueListItemsCollection
        Public Shadows Property DropDownStyle As DropDownStyle
        Public Property Appearance As Appearance
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property DropDownButtonDisplayStyle As ButtonDisplayStyle
        Public Property StyleSetName As String
        Public Property TextRenderingMode As TextRenderingMode

        ''' <summary>The DataValue of the selected item; setting it selects the item with that DataValue.</summary>
        Public Property Value As Object
            Get
                If SelectedIndex < 0 Then Return Nothing
                Return Items(SelectedIndex).DataValue
            End Get
            Set(value As Object)
                SelectedIndex = IndexOf(Function(item) Object.Equals(item.DataValue, value))
            End Set
        End Property

        ''' <summary>The selected item's DisplayText; setting an item's DisplayText selects that item.</summary>
        Public Overrides Property Text As String
            Get
                If SelectedIndex < 0 Then Return ""
                Return Items(SelectedIndex).DisplayText
            End Get
            Set(value As String)
                Dim index As Integer = IndexOf(Function(item) item.DisplayText = value)
                If index >= 0 OrElse String.IsNullOrEmpty(value) Then SelectedIndex = index
            End Set
        End Property

        Private Function IndexOf(match As Func(Of ValueListItem, Boolean)) As Integer
            For i As Integer = 0 To Items.Count - 1
                If match(Items(i)) Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If SelectedIndex <> lastIndex Then
                lastIndex = SelectedIndex
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraPictureBox
        Inherits PictureBox

        Public Property Appearance As Appearance
        Public Property BorderShadowColor As Color
        Public Property StyleSetName As String
        Public Shadows Property Padding As Size
    End Class

End Namespace

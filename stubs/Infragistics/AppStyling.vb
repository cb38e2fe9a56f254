' Stands in for Infragistics.Win.AppStyling.StyleManager (Infragistics): it keeps the style
' library that was loaded; nothing is applied.
Namespace Infragistics.Win.AppStyling

    Public NotInheritable Class StyleManager
        Private Sub New()
        End Sub

        Private Shared style As Byte()

        ''' <summary>Reads the style library from the stream and keeps its bytes.</summary>
        Public Shared Sub Load(stream As IO.Stream)
            Using copy As New IO.MemoryStream
                stream.CopyTo(copy)
                style = copy.ToArray()
            End Using
        End Sub

        ''' <summary>Forgets the loaded style library.</summary>
        Public Shared Sub Reset()
            style = Nothing
        End Sub
    End Class

End Namespace

''' <summary>
''' Declares an empty friend class with no members or behaviour.
''' </summary>
Friend Class ErstellungExcel
End Class

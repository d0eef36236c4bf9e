''' <summary>
''' Friend class Warten with no members, state or behavior of its own.
''' </summary>
Friend Class Warten

End Class

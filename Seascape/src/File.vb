''' <summary>
''' Declares an empty class visible only inside its assembly, with no members.
''' </summary>
Friend Class File
End Class

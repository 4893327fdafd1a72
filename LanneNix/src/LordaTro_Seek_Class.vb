''' <summary>
''' Declares a class with no members, so its instances carry no data or behaviour.
''' </summary>
Public Class LordaTro_Seek_Class

End Class

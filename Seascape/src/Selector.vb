''' <summary>
''' Marker that MainMenuGroup gives a background image and moves beside each selected item.
''' </summary>
Public Class Selector

End Class

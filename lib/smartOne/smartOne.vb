Namespace smartOne
    ' Imported by the payment library; nothing in it is used.
    Friend Module smartOneModule
    End Module
End Namespace

Namespace VipTableInfo
    ' Imported by PublicDim; nothing in it is used.
    Friend Module VipTableInfoModule
    End Module
End Namespace

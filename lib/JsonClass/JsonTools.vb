Imports Newtonsoft.Json

Namespace JsonClass
    ''' <summary>JSON through Newtonsoft.Json: the member names as declared.</summary>
    Public Module JsonTools
        Public Function object_To_Json(ByVal o As Object) As String
            Return JsonConvert.SerializeObject(o)
        End Function

        ''' <summary>JSON to an object of type t (a class, or a DataTable from an array of objects).</summary>
        Public Function Json_To_Object_super(ByVal sJson As String, ByVal t As Type) As Object
            Return JsonConvert.DeserializeObject(sJson, t)
        End Function
    End Module
End Namespace

Namespace JsonClass.CN_Ym.ReqData
    ' Imported by PublicDim; nothing in it is used.
    Friend Module ReqDataModule
    End Module
End Namespace

Namespace JsonClass.IDBase
    Friend Module IDBaseModule
    End Module
End Namespace

Namespace JsonClass.Kitchen
    Friend Module KitchenModule
    End Module
End Namespace

Namespace JsonClass.商业Client
    Friend Module ClientModule
    End Module
End Namespace

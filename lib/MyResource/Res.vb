Imports System.Resources

Namespace MyResource
    ''' <summary>The program's own images by name (Res.resx; blank placeholders).</summary>
    Public Class Res
        Private Shared oRm As New ResourceManager("MyResource.Res", GetType(Res).Assembly)

        ''' <summary>A new copy of the image, which the caller may dispose.</summary>
        Public Function GetImage(ByVal sName As String) As Image
            Return New Bitmap(CType(oRm.GetObject(sName), Image))
        End Function
    End Class
End Namespace

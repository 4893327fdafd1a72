Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography

Namespace ZipDbClass
    ''' <summary>
    ''' The byte forms the program's server replies travel in: an object serialized by BinaryFormatter,
    ''' plain (r_class replies) or GZip-compressed (DataSet and DataTable, in their binary remoting format).
    ''' </summary>
    Public Class DSClass
        Public Shared Function ObjectToBytes_NoZip(ByVal o As Object) As Byte()
            Using ms As New MemoryStream
                Dim oData = TryCast(o, DataSet)
                If oData IsNot Nothing Then oData.RemotingFormat = SerializationFormat.Binary
                Dim oTable = TryCast(o, DataTable)
                If oTable IsNot Nothing Then oTable.RemotingFormat = SerializationFormat.Binary
                Call New BinaryFormatter().Serialize(ms, o)
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>The object in buf, or Nothing when buf holds none.</summary>
        Public Shared Function BytesToObject_NoZip(ByVal buf As Byte()) As Object
            Try
                Using ms As New MemoryStream(buf)
                    Return New BinaryFormatter().Deserialize(ms)
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Shared Function ZipObject(ByVal o As Object) As Byte()
            Using ms As New MemoryStream
                Using gz As New GZipStream(ms, CompressionMode.Compress, True)
                    Dim a() As Byte = ObjectToBytes_NoZip(o)
                    gz.Write(a, 0, a.Length)
                End Using
                Return ms.ToArray()
            End Using
        End Function

        Public Shared Function UnZipObject(ByVal buf As Byte()) As Object
            Using gz As New GZipStream(New MemoryStream(buf), CompressionMode.Decompress), ms As New MemoryStream
                gz.CopyTo(ms)
                Return New BinaryFormatter().Deserialize(New MemoryStream(ms.ToArray()))
            End Using
        End Function

        Public Shared Function UnZipDataTable(ByVal buf As Byte()) As DataTable
            Return CType(UnZipObject(buf), DataTable)
        End Function

        Public Shared Function UnZipDataSet(ByVal buf As Byte()) As DataSet
            Return CType(UnZipObject(buf), DataSet)
        End Function

        ''' <summary>Hex MD5 of the file, "" when the name is empty or the file is missing.</summary>
        Public Shared Function getMd5FromFile(ByVal sFile As String) As String
            If sFile = "" OrElse Not File.Exists(sFile) Then Return ""
            Using oMd5 As MD5 = MD5.Create(), fs As FileStream = File.OpenRead(sFile)
                Return BitConverter.ToString(oMd5.ComputeHash(fs)).Replace("-", "")
            End Using
        End Function
    End Class
End Namespace

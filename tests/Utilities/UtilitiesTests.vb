Imports System.IO
Imports Xunit
Imports smartOneLight

''' <summary>
''' Checks the shared helpers: INI reading and writing, store lists, padding, zipped and unzipped
''' serialization, and the AES pair.
''' </summary>
Public Class UtilitiesTests
    <Fact>
    Public Sub Ini_round_trip_keeps_Chinese_text_in_the_ANSI_code_page()
        ' Rewriting a key keeps its place, a new key goes to the end of its section, lookups
        ' ignore case ("B" finds b), and a missing key gives the default; the file is read as code
        ' page 936 to check how it was written.
        Dim sFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".Ini")
        Try
            Tools.WIni(sFile, "界面控制", "不显示流水号的门店", "3,10-20")
            Tools.WIni(sFile, "其他", "a", "1")
            Tools.WIni(sFile, "界面控制", "不显示流水号的门店", "门店01")
            Tools.WIni(sFile, "界面控制", "b", "2")
            ' The value is read back through the other library's RIni, showing that both read the
            ' file Tools.WIni writes.
            Assert.Equal("门店01", MicrocodeShared.MicrocodeStrIoClass.GetS.RIni(sFile, "界面控制", "不显示流水号的门店", ""))
            Assert.Equal("2", Tools.RIni(sFile, "界面控制", "B", ""))
            Assert.Equal("1", Tools.RIni(sFile, "其他", "a", ""))
            Assert.Equal("无", Tools.RIni(sFile, "其他", "没有", "无"))
            Assert.Equal("[界面控制]|不显示流水号的门店=门店01|b=2|[其他]|a=1", String.Join("|", File.ReadAllLines(sFile, Text.Encoding.GetEncoding(936))))
        Finally
            File.Delete(sFile)
        End Try
    End Sub

    <Fact>
    Public Sub CheckScInList_follows_codes_ranges_and_ALL()
        ' The list holds codes and ranges: "0003" matches 3, so codes compare as numbers. An empty
        ' list matches nothing, ALL matches anything, "ALL_" is not taken as ALL, and letters
        ' match regardless of case.
        Assert.True(Tools.CheckScInList("3,10-20", "15"))
        Assert.True(Tools.CheckScInList("3,10-20", "0003"))
        Assert.False(Tools.CheckScInList("3,10-20", "21"))
        Assert.False(Tools.CheckScInList("", "3"))
        Assert.True(Tools.CheckScInList("ALL", "A9"))
        Assert.False(Tools.CheckScInList("ALL_,3", "ALL_"))
        Assert.True(Tools.CheckScInList("a9", "A9"))
    End Sub

    <Fact>
    Public Sub Padding_rules()
        ' AutoBh pads on the left to the width but never cuts a longer value; padLeftEx counts
        ' each Chinese character as two columns, so two characters (4) plus two spaces make 6.
        Assert.Equal("05", Tools.AutoBh("5", "0", 2))
        Assert.Equal("123", MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh("123", "0", 2))
        Assert.Equal("  可乐", Tools.padLeftEx("可乐", 6, " "))
        Assert.Equal("0007", MicrocodeShared.MicrocodeStrIoClass.GetS.BcString("7", 4, "0", "Q"))
    End Sub

    <Fact>
    Public Sub Zip_round_trip_of_a_table_and_a_reply()
        Dim dTab As New DataTable("xs")
        dTab.Columns.Add("spno") : dTab.Rows.Add("可乐")
        Dim dSet As New DataSet : dSet.Tables.Add(dTab)
        ' ZipObject is used for both a DataSet and a DataTable, each read back with its own unzip
        ' method.
        Assert.Equal("可乐", ZipDbClass.DSClass.UnZipDataSet(ZipDbClass.DSClass.ZipObject(dSet)).Tables("xs").Rows(0)(0))
        Assert.Equal("可乐", ZipDbClass.DSClass.UnZipDataTable(ZipDbClass.DSClass.ZipObject(dTab.Copy)).Rows(0)(0))
        ' set_r_return_para replaces the value of the TITLE entry, matched to "title" regardless
        ' of case, and leaves id at 1; bytes that don't deserialize come back as Nothing instead
        ' of an exception.
        Dim r As New r_class With {.r_code = "OK", .r_return_para = r_class_tools.set_r_return_para("title=a,id=1", "TITLE", "标签")}
        Dim r2 As r_class = ZipDbClass.DSClass.BytesToObject_NoZip(ZipDbClass.DSClass.ObjectToBytes_NoZip(r))
        Assert.Equal("标签", r2.getValue("title"))
        Assert.Equal("1", r2.getValue("id"))
        Assert.Null(ZipDbClass.DSClass.BytesToObject_NoZip(New Byte() {1, 2, 3}))
    End Sub

    <Fact>
    Public Sub DeAes_reads_what_EnAes_wrote()
        ' Decrypting with the same key returns the original text, Chinese characters included.
        Dim sCipher As String = EnDe.EnDe.EnAes("密码Pw1", "MicroCode")
        Assert.Equal("密码Pw1", EnDe.EnDe.DeAes(sCipher, "MicroCode"))
    End Sub
End Class

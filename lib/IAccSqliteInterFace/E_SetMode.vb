Namespace IAccSqliteInterFace
    ''' <summary>
    ''' 数据库模式: DbFactory.SetMode 按模式选择数据库文件(见 DbFactory.DatabaseFullPath).
    ''' AccData.Mdb: Main AccData Select getDataInfo Normal FlDb;
    ''' XsShared.Mdb(未上传的销售): XsShared CanSyc ModeOneRecord mode_updb Seascape;
    ''' Xs&lt;Ny&gt;.Mdb(营业日的销售): Xs_Ny Xs CanNotSyc ModeUpdate DataDb Local.
    ''' </summary>
    Public Enum E_SetMode
        CanSyc = 1
        CanNotSyc = 2
        Main
        AccData
        [Select]
        getDataInfo
        Normal
        FlDb
        XsShared
        ModeOneRecord
        mode_updb
        Seascape
        Xs_Ny
        Xs
        ModeUpdate
        DataDb
        Local
    End Enum
End Namespace

Imports ADODB

Module 汎用サブルーチン

    Private cNn As New Connection

    ''' <summary>
    ''' Opens db\FileName1 under the program's folder and readies rs and rs1 on it, so that rs.Open(f) runs the SQL in Data.
    ''' </summary>
    Public Sub UseDb()
        If cNn.State = 1 Then cNn.Close()
        FileLoc1 = My.Application.Info.DirectoryPath + "\db\" + FileName1
        OpenMdb(cNn, PassW1)
        rs.ActiveConnection = cNn
        rs1.ActiveConnection = cNn
        f = Data
    End Sub

    ''' <summary>
    ''' Opens the database file FileLoc1 on the connection, as the forms open theirs.
    ''' </summary>
    Private Sub OpenMdb(ByVal cn As Connection, ByVal password As String)
        With cn
            .Provider = "Microsoft.Jet.OLEDB.4.0"
            v = FileLoc1 : .Properties("Data Source").Value = v
            v = password : .Properties("Jet OLEDB:Database Password").Value = v
            .Open()
        End With
    End Sub

    ''' <summary>
    ''' Sets strJB1Path to J-ばいぶる2008's folder, named in files\JB1MePath.ini, when its JB2008.exe is there.
    ''' </summary>
    Public Sub CheckJB1MePath()
        strJB1Path = ""
        fileNo = FreeFile()
        FileOpen(fileNo, My.Application.Info.DirectoryPath + "\files\JB1MePath.ini", OpenMode.Input)
        Dt = LineInput(fileNo)
        FileClose(fileNo)
        If My.Computer.FileSystem.FileExists(Dt + "\JB2008.exe") Then strJB1Path = Dt
    End Sub

    ''' <summary>
    ''' Reads rows 1 to 13 of JBZinfo's info table into DtF1 (F1) and DtF2 (F2).
    ''' </summary>
    Public Sub CheckJxInfo()
        OpenJxInfo()
        For ix As Integer = 1 To 13
            DtF1(ix) = rs.Fields("F1").Value.ToString
            DtF2(ix) = rs.Fields("F2").Value.ToString
            rs.MoveNext()
        Next
        rs.Close() : cNn1.Close()
    End Sub

    ''' <summary>
    ''' Opens the info table of help\support\JBZinfo.mdb into rs on cNn1, for updating.
    ''' </summary>
    Public Sub OpenJxInfo()
        Data = "select * From info Where ID > 0"
        FileLoc1 = My.Application.Info.DirectoryPath + "\help\support\JBZinfo.mdb"
        OpenMdb(cNn1, PassW3)
        With rs
            .CursorType = CursorTypeEnum.adOpenDynamic
            .LockType = LockTypeEnum.adLockOptimistic
            .Open(Data, cNn1)
        End With
    End Sub

    ''' <summary>
    ''' Tells whether the character in b is hiragana (vHiraKana), katakana (vKataKana) or kanji (vKanji); "" is none.
    ''' </summary>
    Public Sub b_Checker()
        vHiraKana = IsKana(b, &H3041, &H309F)
        vKataKana = IsKana(b, &H30A0, &H30FF)
        vKanji = IsKanji(b)
    End Sub

    ''' <summary>
    ''' For exact match, tells whether the neighbouring character in b is kanji (vKanji2) or katakana (vKataKana2).
    ''' </summary>
    Public Sub b_Checker2()
        vKanji2 = IsKanji(b)
        vKataKana2 = IsKana(b, &H30A0, &H30FF)
    End Sub

    Private Function IsKana(ByVal c As String, ByVal first As Integer, ByVal last As Integer) As Boolean
        If c = "" Then Return False
        Return AscW(c) >= first And AscW(c) <= last
    End Function

    Private Function IsKanji(ByVal c As String) As Boolean
        If c = "" Then Return False
        Return (AscW(c) >= &H4E00 And AscW(c) <= &H9FFF) Or c = "々"
    End Function

End Module

Imports ADODB

Module 汎用サブルーチン

    Private cNn As New Connection

    ''' <summary>
    ''' Opens db\FileName1 under the program's folder and readies rs and rs1 on it, so that rs.Open(f) runs the SQL in Data.
    ''' </summary>
    Public Sub UseDb()
        If cNn.State = 1 Then cNn.Close()
        FileLoc1 = My.Application.Info.DirectoryPath + "\db\" + FileName1
        With cNn
            .Provider = "Microsoft.Jet.OLEDB.4.0"
            v = FileLoc1 : .Properties("Data Source").Value = v
            v = PassW1 : .Properties("Jet OLEDB:Database Password").Value = v
            .Open()
        End With
        rs.ActiveConnection = cNn
        rs1.ActiveConnection = cNn
        f = Data
    End Sub

    ''' <summary>
    ''' J-ばいぶる2008のフォルダ（files\JB1MePath.ini）に JB2008.exe があれば strJB1Path に設定する。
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
    ''' JBZinfo の info 1～13 を DtF1（F1）、DtF2（F2）へ読み込む。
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
    ''' help\support\JBZinfo.mdb の info を更新用に rs（cNn1）に開く。
    ''' </summary>
    Public Sub OpenJxInfo()
        Data = "select * From info Where ID > 0"
        FileLoc1 = My.Application.Info.DirectoryPath + "\help\support\JBZinfo.mdb"
        With cNn1
            .Provider = "Microsoft.Jet.OLEDB.4.0"
            v = FileLoc1 : .Properties("Data Source").Value = v
            v = PassW3 : .Properties("Jet OLEDB:Database Password").Value = v
            .Open()
        End With
        With rs
            .CursorType = CursorTypeEnum.adOpenDynamic
            .LockType = LockTypeEnum.adLockOptimistic
            .Open(Data, cNn1)
        End With
    End Sub

    ''' <summary>
    ''' b の文字がひらかな（vHiraKana）、カタカナ（vKataKana）、漢字（vKanji）かを判定する。"" はどれでもない。
    ''' </summary>
    Public Sub b_Checker()
        vHiraKana = IsKana(b, &H3041, &H309F)
        vKataKana = IsKana(b, &H30A0, &H30FF)
        vKanji = IsKanji(b)
    End Sub

    ''' <summary>
    ''' 完全一致検索で前後の文字を判定する：漢字（vKanji2）、カタカナ（vKataKana2）。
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

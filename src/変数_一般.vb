Imports ADODB

Module 変数_一般

    'メッセージボックスのタイトル
    Public jcbr As String = "旧約続編"
    Public evnorex As String = "Evnorex"

    'Db
    Public PassW1 As String
    ''' <summary>
    ''' PassW3 is the password OpenJxInfo uses for JBZinfo.mdb.
    ''' </summary>
    Public PassW3 As String
    Public cNn1 As New Connection
    ''' <summary>
    ''' Every query in the shown code, through UseDb or OpenJxInfo, runs in this one rs, and callers
    ''' close it after reading.
    ''' </summary>
    Public rs As New Recordset
    Public rs1 As New Recordset

    '汎用
    Public Tb As String = vbTab
    Public Dt, Dt0, Dt1, Dt2, Dt3, Data, BOX, DtR, b, bk, f, v As String
    Public FileName1, FileLoc1, FileLoc1_, WebName1, fileLn, CdD As String
    Public strCVC, strDt, strDtKomidashi, sendDt, strNodeName, strKANJI, zBkN As String
    Public strJB1Path, strJB2Path, strJB3Path, strJLxxPath As String
    ''' <summary>
    ''' Counters such as i, J and n are shared, so code that runs another form's handler may find
    ''' them changed.
    ''' </summary>
    Public i, J, k, n, L, L1, L2, L3, L4, Nc, CpN, fileNo, x, y, SizeFont As Integer
    Public NameFont As String
    Public response As MsgBoxResult
    Public value As Size
    Public kanji, vHiraKana, vKataKana, vKanji, vKataKana2, vKanji2 As Boolean
    Public OppTry, KenOne, KenAnd, kenOr, ValueStrN, Working As Boolean

    'info 1～13
    Public DtF1(13), DtF2(13) As String

    '続編 1～15
    Public Jbk(15), Jbka(15), Ebk(15), Ebka(15) As String

    '表示
    Public JpnFont As Font
    Public WinW_, WinH_ As Integer

End Module

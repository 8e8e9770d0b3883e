' Builds tab-separated export text from saved search sets and from a dtGyousya table, and uploads
' local folders under gPath to an FTP server. CreateSearchLine reads each SearchSet and its
' SearchConditions over one connection, turns the conditions into a SQL WHERE fragment and emits
' one quoted line per set. CreateGyousyaLine applies the same quoting to each row of a table
' passed in by the caller. LoadFtp and LoadFtpImg repeat a fixed cycle of the imported FTPCommand
' members for each remote target: FTPSetting, then AddLocalFilePath, then Upload, then Clear. They
' stop with False at the first failed upload.
Imports AllaDex.Soft.Development.dream_tools.Dream.FTP
Imports AllaDex.Soft.Development.dream_tools.Dream.FTP.FTPCommand

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling backslashes and doubling
    ''' single quotes, so O'Neil\x becomes O''Neil\\x. Doubling the backslash matters for engines
    ''' such as MySQL, whose date functions the clauses below use, because they read a backslash as
    ''' an escape inside string literals.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As String) As String
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns one line per SearchSet that has at least one condition row, joined with CRLF. It
    ''' returns an empty string when the SearchSet table has no rows. Errors raised in the inner
    ''' blocks are rethrown, logged once by the outer handler and rethrown again.
    ''' </summary>
    Private Function CreateSearchLine() As String
        Dim strLine As String = ""
        Dim strDataLine As String = ""
        Dim strWhere As String = ""
        Dim conn As System.Data.OleDb.OleDbConnection = Nothing
        ' 最大CondID
        Dim maxCondID As Integer = 0
        Dim sTable1 As System.Data.DataTable = Nothing
        Dim sTable2 As System.Data.DataTable = Nothing
        Dim sTable4 As System.Data.DataTable = Nothing

        Dim dr1 As System.Data.DataRow
        Dim dr2 As System.Data.DataRow

        ' This one connection serves every query below, including the master-table lookups for
        ' CondType 8.
        conn = clsDB.OpenDB(False)

        Try

            ' Because of the ORDER BY, output lines follow ascending SetID.
            sTable1 = clsDB.GetDataFromSql(conn, "SELECT * FROM SearchSet ORDER BY SetID ASC")

            For Each dr1 In sTable1.Rows
                ' If the set has no conditions, MAX returns NULL. That NULL reads as an empty
                ' string and leads to maxCondID = 0.
                strWhere = "SELECT MAX(CondID) AS COND_MAX FROM SearchConditions WHERE SetID = " & dr1.Item("SetID").ToString
                sTable2 = clsDB.GetDataFromSql(conn, strWhere)
                Try
                    If sTable2 IsNot Nothing Then
                        If sTable2.Rows.Count > 0 Then
                            If sTable2.Rows.Item(0).Item(0).ToString <> "" Then
                                ' The MAX value arrives as text and is converted implicitly to
                                ' Integer on assignment.
                                maxCondID = sTable2.Rows.Item(0).Item(0).ToString
                            Else
                                maxCondID = 0
                            End If
                        Else
                            maxCondID = 0
                        End If
                    Else
                        maxCondID = 0
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The table is released here, before sTable2 is reused for the condition query
                    ' of the same set.
                    If sTable2 IsNot Nothing Then
                        sTable2.Clear()
                        sTable2.Dispose()
                        sTable2 = Nothing
                    End If
                End Try

                strWhere = "SELECT * FROM SearchConditions WHERE SetID = " & dr1.Item("SetID").ToString & " ORDER BY CondID ASC"
                sTable2 = clsDB.GetDataFromSql(conn, strWhere)
                Try
                    If sTable2 IsNot Nothing Then
                        If sTable2.Rows.Count > 0 Then
                            ' strWhere held the query text until now. It is reset here so that it
                            ' gathers the " AND ..." fragments of every group in this set. Sets
                            ' without condition rows never reach this point and produce no output
                            ' line.
                            strWhere = ""
                            Dim d1() As System.Data.DataRow
                            ' Visits every CondID from 0 up to the maximum. Missing IDs simply
                            ' select no rows. For example, CondIDs 0 and 2 give d = 1 an empty
                            ' selection, which is skipped.
                            For d As Integer = 0 To maxCondID
                                d1 = Nothing
                                d1 = sTable2.Select("CondID = " & d)
                                If d1.Length > 0 Then
                                    ' The collectors from here down are recreated for each CondID
                                    ' group, so IDs never carry over between groups.
                                    Dim KenID As List(Of Integer) = Nothing
                                    Dim CityID As List(Of Integer) = Nothing
                                    ' The master table cached for CondType 8 is dropped at the
                                    ' start of every group and reloaded when it is first needed.
                                    If sTable4 IsNot Nothing Then
                                        sTable4.Clear()
                                        sTable4.Dispose()
                                        sTable4 = Nothing
                                    End If
                                    Dim d2() As System.Data.DataRow = Nothing
                                    Dim KodawariID As List(Of Integer) = Nothing
                                    Dim TokuchouID As List(Of String) = Nothing
                                    Dim KeyKen As String = ""
                                    Dim KeyCity As String = ""
                                    For Each dr2 In d1
                                        ' CondType chooses the kind of clause. Any type not listed
                                        ' below adds nothing.
                                        Select Case CInt(dr2.Item("CondType").ToString)
                                            Case 0
                                                ' 単一選択
                                                If CInt(dr2.Item("TextData1").ToString) <> -1 Then
                                                    ' A value of -1 means nothing was chosen. Any other
                                                    ' value is inserted unquoted, as a number.
                                                    strWhere = strWhere & " AND " & dr2.Item("WebName").ToString & " = " & dr2.Item("TextData1").ToString
                                                End If
                                            Case 1
                                                ' 単一テキスト
                                                If dr2.Item("TextData1").ToString <> "" Then
                                                    strWhere = strWhere & " AND " & dr2.Item("WebName").ToString & " = '" & EscapeSqlText(dr2.Item("TextData1").ToString) & "'"
                                                End If
                                            Case 2
                                                ' チェックボックス
                                                If CBool(dr2.Item("TextData1").ToString) Then
                                                    strWhere = strWhere & " AND " & dr2.Item("WebName").ToString & " = '" & dr2.Item("TextData1").ToString & "'"
                                                End If
                                            Case 3
                                                ' oo日/oo日/oo日/oo時
                                                If dr2.Item("TextData1").ToString <> "" And dr2.Item("TextData1").ToString <> "0000" And dr2.Item("TextData1").ToString <> "1111" Then
                                                    Dim wStr As String = ""
                                                    Dim wData As Integer = 0
                                                    Dim cnt As Integer = 0
                                                    Do
                                                        wData = CInt(dr2.Item("TextData1").ToString.Substring(cnt, 1))
                                                        If wData = 1 Then
                                                            If wStr <> "" Then
                                                                wStr = wStr & " OR "
                                                            End If
                                                            wStr = wStr & dr2.Item("WebName").ToString & " = " & cnt
                                                        End If
                                                        cnt = cnt + 1
                                                    Loop Until cnt = 4
                                                    strWhere = strWhere & " AND (" & wStr & ")"
                                                End If
                                            Case 10
                                                ' oo年以内掲載物件
                                                If CInt(dr2.Item("TextData1").ToString) <> -1 Then
                                                    ' Compares the column with a year/month string taken
                                                    ' N years before now. For example, TextData1 = 2
                                                    ' yields WebName >=
                                                    ' DATE_FORMAT(CAST(DATE_ADD(NOW(),INTERVAL -2 YEAR)
                                                    ' AS CHAR), '%Y/%m').
                                                    strWhere = strWhere & " AND " & dr2.Item("WebName").ToString & " >= " & _
                                                    "DATE_FORMAT(CAST(DATE_ADD(NOW(),INTERVAL -" & CInt(dr2.Item("TextData1").ToString) & " YEAR) AS CHAR), '%Y/%m')"
                                                End If
                                            Case 11
                                                ' oo日以内掲載物件
                                                If CInt(dr2.Item("TextData1").ToString) <> -1 Then
                                                    ' Casts the column to DATE and keeps values no older
                                                    ' than N days before the current time.
                                                    strWhere = strWhere & " AND CAST(" & dr2.Item("WebName").ToString & " AS DATE) >= " & _
                                                    "DATE_ADD(NOW(),INTERVAL -" & CInt(dr2.Item("TextData1").ToString) & " DAY)"
                                                End If
                                            ' CondType 4 produces no clause.
                                            Case 4
                                                ' oo年以降掲載物件
                                            Case 5
                                                ' 県市
                                                KeyKen = dr2.Item("WebName").ToString
                                                ' Nothing is written to strWhere here. The IDs are
                                                ' paired by index and combined after the whole group
                                                ' is read. Each type-5 row overwrites KeyKen and
                                                ' KeyCity.
                                                KeyCity = dr2.Item("WebName2").ToString

                                                If KenID Is Nothing Then
                                                    KenID = New List(Of Integer)
                                                End If
                                                If CityID Is Nothing Then
                                                    CityID = New List(Of Integer)
                                                End If
                                                ' TextData1 and TextData2 must both be integers, or
                                                ' CInt throws.
                                                KenID.Add(CInt(dr2.Item("TextData1").ToString))
                                                CityID.Add(CInt(dr2.Item("TextData2").ToString))
                                            Case 6
                                                ' レンジタイプ  バス、徒歩、車
                                                If dr2.Item("LocalName").ToString = "バス" Or dr2.Item("LocalName").ToString = "徒歩" Or dr2.Item("LocalName").ToString = "車" Then
                                                    If dr2.Item("TextData1").ToString <> "" Then
                                                        strWhere = strWhere & " AND ((" & dr2.Item("WebName").ToString & " >= " & dr2.Item("TextData1").ToString & " AND " & _
                                                        dr2.Item("WebName").ToString & " <= " & dr2.Item("TextData2").ToString & ")"
                                                        strWhere = strWhere & " OR " & "(" & dr2.Item("WebName").ToString & "2 >= " & dr2.Item("TextData1").ToString & " AND " & _
                                                        dr2.Item("WebName").ToString & "2 <= " & dr2.Item("TextData2").ToString & ")"
                                                        strWhere = strWhere & " OR " & "(" & dr2.Item("WebName").ToString & "3 >= " & dr2.Item("TextData1").ToString & " AND " & _
                                                        dr2.Item("WebName").ToString & "3 <= " & dr2.Item("TextData2").ToString & "))"
                                                    Else
                                                        ' An empty lower bound becomes 1. TextData2 is
                                                        ' inserted bare in both branches, so it must not be
                                                        ' empty here.
                                                        strWhere = strWhere & " AND ((" & dr2.Item("WebName").ToString & " >= 1 AND " & _
                                                        dr2.Item("WebName").ToString & " <= " & dr2.Item("TextData2").ToString & ")"
                                                        strWhere = strWhere & " OR " & "(" & dr2.Item("WebName").ToString & "2 >= 1 AND " & _
                                                        dr2.Item("WebName").ToString & "2 <= " & dr2.Item("TextData2").ToString & ")"
                                                        strWhere = strWhere & " OR " & "(" & dr2.Item("WebName").ToString & "3 >= 1 AND " & _
                                                        dr2.Item("WebName").ToString & "3 <= " & dr2.Item("TextData2").ToString & "))"
                                                    End If
                                                Else
                                                    ' For every other range, each bound is optional and
                                                    ' adds its own comparison.
                                                    If dr2.Item("TextData1").ToString <> "" Then
                                                        strWhere = strWhere & " AND " & dr2.Item("WebName").ToString & " >= " & dr2.Item("TextData1").ToString
                                                    End If
                                                    If dr2.Item("TextData2").ToString <> "" Then
                                                        strWhere = strWhere & " AND " & dr2.Item("WebName").ToString & " <= " & dr2.Item("TextData2").ToString
                                                    End If
                                                End If
                                            Case 7
                                                ' レンジタイプ 床面積、その他面積
                                                If dr2.Item("TextData1").ToString <> "" Then
                                                    ' CondType 7 tests text equality on WebName and a
                                                    ' numeric range on the separate column WebName2.
                                                    strWhere = strWhere & " AND " & dr2.Item("WebName").ToString & " = '" & EscapeSqlText(dr2.Item("TextData1").ToString) & "'"
                                                End If
                                                If dr2.Item("TextData2").ToString <> "" Then
                                                    strWhere = strWhere & " AND " & dr2.Item("WebName2").ToString & " >= " & dr2.Item("TextData2").ToString
                                                End If
                                                If dr2.Item("TextData3").ToString <> "" Then
                                                    strWhere = strWhere & " AND " & dr2.Item("WebName2").ToString & " <= " & dr2.Item("TextData3").ToString
                                                End If
                                            Case 8
                                                ' 関連テーブル
                                                KeyKen = dr2.Item("WebName").ToString
                                                ' The first type-8 row of the group decides which
                                                ' master table is loaded, based on its LocalName.
                                                ' Later type-8 rows in the same group reuse that
                                                ' table.
                                                If sTable4 Is Nothing Then
                                                    If dr2.Item("LocalName").ToString = "特選コード" Then
                                                        sTable4 = clsDB.GetDataFromSql(conn, "SELECT * FROM 特選マスタ")
                                                    Else
                                                        sTable4 = clsDB.GetDataFromSql(conn, "SELECT * FROM 特色マスタ")
                                                    End If
                                                End If
                                                If sTable4 Is Nothing Then
                                                    ' If the master table could not be read, this row is
                                                    ' skipped and the loop moves on to the next
                                                    ' condition row.
                                                    Continue For
                                                End If
                                                ' Only IDs that exist in the master table are kept.
                                                ' TextData1 must be numeric to form a valid filter
                                                ' expression.
                                                d2 = sTable4.Select("ID = " & dr2.Item("TextData1").ToString)
                                                If d2 IsNot Nothing Then
                                                    If d2.Length > 0 Then
                                                        If KodawariID Is Nothing Then
                                                            KodawariID = New List(Of Integer)
                                                        End If
                                                        ' The text ID is converted implicitly to Integer
                                                        ' when it is added to the list.
                                                        KodawariID.Add(dr2.Item("TextData1").ToString)
                                                    End If
                                                End If
                                            Case 9
                                                ' MultipleCheck
                                                KeyKen = dr2.Item("WebName").ToString
                                                If TokuchouID Is Nothing Then
                                                    TokuchouID = New List(Of String)
                                                End If
                                                ' Values are only collected here. They are ORed
                                                ' together after the group is read.
                                                TokuchouID.Add(dr2.Item("TextData1").ToString)
                                            Case 12
                                                ' ly_キーワード
                                                If dr2.Item("TextData1").ToString <> "" Then
                                                    ' EscapeSqlText leaves % and _ alone, so these
                                                    ' characters in the keyword still act as LIKE
                                                    ' wildcards.
                                                    strWhere = strWhere & " AND " & dr2.Item("WebName").ToString & " LIKE '%" & EscapeSqlText(dr2.Item("TextData1").ToString) & "%'"
                                                End If

                                        End Select
                                    Next
                                    ' KeyKen now holds the WebName of the last row of type 5, 8 or
                                    ' 9 in this group. All three combined clauses below use that
                                    ' one column name.
                                    If KenID IsNot Nothing And CityID IsNot Nothing Then
                                        Dim KenStr As String = ""
                                        For cnt As Integer = 0 To KenID.Count - 1
                                            If KenStr <> "" Then
                                                KenStr = KenStr & " OR "
                                            End If
                                            ' A city of -1 matches the prefecture ID in any of the
                                            ' three columns. For example, k with ID 13 gives (k =
                                            ' 13 OR k2 = 13 OR k3 = 13).
                                            If CityID(cnt) = -1 Then
                                                KenStr = KenStr & "(" & KeyKen & " = " & KenID(cnt) & " OR " & _
                                                KeyKen & "2 = " & KenID(cnt) & " OR " & _
                                                KeyKen & "3 = " & KenID(cnt) & ")"
                                            Else
                                                ' Otherwise the prefecture and the city must match
                                                ' within the same numbered pair of columns. The
                                                ' pairs are ORed, and so are the entries.
                                                KenStr = KenStr & "(" & KeyKen & " = " & KenID(cnt) & " AND " & _
                                                KeyCity & " = " & CityID(cnt) & ")"
                                                KenStr = KenStr & " OR " & "(" & KeyKen & "2 = " & KenID(cnt) & " AND " & _
                                                KeyCity & "2 = " & CityID(cnt) & ")"
                                                KenStr = KenStr & " OR " & "(" & KeyKen & "3 = " & KenID(cnt) & " AND " & _
                                                KeyCity & "3 = " & CityID(cnt) & ")"
                                            End If
                                        Next
                                        If KenStr <> "" Then
                                            strWhere = strWhere & " AND (" & KenStr & ")"
                                        End If
                                    End If
                                    If KodawariID IsNot Nothing Then
                                        For Each kodawari As Integer In KodawariID
                                            ' Each kept ID must appear between pipe characters,
                                            ' and all IDs are required together. For example, ID 7
                                            ' gives KeyKen LIKE '%|7|%'.
                                            strWhere = strWhere & " AND " & KeyKen & " LIKE '%|" & kodawari.ToString & "|%'"
                                        Next
                                    End If
                                    If TokuchouID IsNot Nothing Then
                                        Dim tokStr As String = ""
                                        ' The collected values are ORed, so matching any one of
                                        ' them is enough.
                                        For Each tokuchou As String In TokuchouID
                                            If tokStr <> "" Then
                                                tokStr = tokStr & " OR "
                                            End If
                                            tokStr = tokStr & KeyKen & " = '" & EscapeSqlText(tokuchou) & "'"
                                        Next
                                        If tokStr <> "" Then
                                            strWhere = strWhere & " AND (" & tokStr & ")"
                                        End If
                                    End If
                                End If
                            Next
                            ' Prefixing a base condition lets every fragment begin with " AND ".
                            ' For example, the result reads bukken_no > 0 AND x = 1, or just
                            ' bukken_no > 0 when no condition added anything.
                            strWhere = "bukken_no > 0" & strWhere
                            Console.Write("CREATE_SQL：" & strWhere & vbCrLf)

                            ' Each line has seven tab-separated, double-quoted fields. Line breaks
                            ' in SetComment become <br>, so each set stays on one line.
                            strDataLine = """" & dr1.Item("SetID").ToString & """"
                            strDataLine = strDataLine & vbTab & """" & dr1.Item("Syubetu").ToString & """"
                            strDataLine = strDataLine & vbTab & """" & dr1.Item("SetName").ToString & """"
                            strDataLine = strDataLine & vbTab & """" & Replace(dr1.Item("SetComment").ToString, vbCrLf, "<br>") & """"
                            strDataLine = strDataLine & vbTab & """" & strWhere & """"
                            strDataLine = strDataLine & vbTab & """" & dr1.Item("ShowHP").ToString & """"
                            strDataLine = strDataLine & vbTab & """" & dr1.Item("SortNo").ToString & """"
                            strLine = strLine & strDataLine & vbCrLf
                        End If
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    sTable2.Clear()
                    sTable2.Dispose()
                    sTable2 = Nothing
                End Try
            Next

            Return strLine

        Catch ex As Exception
            ' The error is logged under this function's name and then rethrown to the caller.
            cLog.WriteLog("【エラー】【CreateSearchLine】" & ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Writes ten tab-separated, double-quoted fields per row, in a fixed column order, and ends
    ''' each line with CRLF. An empty table returns an empty string. Errors are logged and rethrown.
    ''' </summary>
    Private Function CreateGyousyaLine(ByVal dtGyousya As DataTable) As String

        Dim strLine As String = ""
        Dim strDataLine As String = ""

        Try

            For Each dr As DataRow In dtGyousya.Rows
                strDataLine = """" & dr.Item("業者No").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("業者名").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("業者名フリガナ").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("業者Tel").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("業者Fax").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("業者Email").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("URL").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("業者種別").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("業者郵便番号").ToString & """"
                strDataLine = strDataLine & vbTab & """" & dr.Item("住所").ToString & """"
                strLine = strLine & strDataLine & vbCrLf
            Next
            Return strLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateGyousyaLine】" & ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when every batch uploads. A failed Upload returns False at once. Any
    ''' exception also returns False, without logging. The rdbFull option decides whether whole
    ''' folders or only the update-date files are sent.
    ''' </summary>
    Private Function LoadFtp(ByVal sv As String, ByVal nm As String, ByVal ps As String, ByVal mirror As Boolean, ByVal ts As Integer) As Boolean

        Try
            ' ----------------------------------------------------------------------------------------------
            '   管理画面、物件、特集、端末用静的ページ
            ' ---------------------------------------------------------------------------------------------- 
            If Me.rdbFull.Checked = True Then
                ' gPath is joined directly to relative folder names, so it must end with a path
                ' separator. Each batch sets the remote directory and local root, adds the local
                ' path and uploads. When an upload fails, the function returns before Clear runs.
                Dim ftpPath As String = gPath & "dyn\admin_page"
                FTPSetting(sv, nm, ps, "/secure/admin_page", ftpPath, False, ts)
                AddLocalFilePath(gPath & "dyn\admin_page")
                If Upload() = False Then
                    Return False
                End If
                Clear()

                ' Full mode sends the admin pages, the release folder and the secure folder, in
                ' that order.
                FTPSetting(sv, nm, ps, "/htdocs/b", gPath & "dyn\release", False, ts)
                AddLocalFilePath(gPath & "dyn\release")
                If Upload() = False Then
                    Return False
                End If
                Clear()

                FTPSetting(sv, nm, ps, "/secure/b", gPath & "dyn\secure", False, ts)
                AddLocalFilePath(gPath & "dyn\secure")
                If Upload() = False Then
                    Return False
                End If
                Clear()
            Else
                ' 更新日データ
                FTPSetting(sv, nm, ps, "/htdocs/b/p/settings", gPath & "dyn\release\p\settings", False, ts)
                ' In partial mode the local root is still the folder, but only the single named
                ' file is added. The same holds for the two batches that follow.
                AddLocalFilePath(gPath & "dyn\release\p\settings\update.ini")
                If Upload() = False Then
                    Return False
                End If
                Clear()
                FTPSetting(sv, nm, ps, "/htdocs/b/s/settings", gPath & "dyn\release\s\settings", False, ts)
                AddLocalFilePath(gPath & "dyn\release\s\settings\update.ini")
                If Upload() = False Then
                    Return False
                End If
                Clear()
                FTPSetting(sv, nm, ps, "/htdocs/b/s/parts", gPath & "dyn\release\s\parts", False, ts)
                AddLocalFilePath(gPath & "dyn\release\s\parts\updatedate.txt")
                If Upload() = False Then
                    Return False
                End If
                Clear()

            End If
            ' ----------------------------------------------------------------------
            '   取込み
            ' ----------------------------------------------------------------------
            FTPSetting(sv, nm, ps, "/secure/b/import", gPath & "dyn\data", False, ts)
            ' The import data folder is uploaded in both modes, after the pages and before any
            ' source folders.
            AddLocalFilePath(gPath & "dyn\data")
            If Upload() = False Then
                Return False
            End If
            Clear()

            ' ----------------------------------------------------------------------
            '   ソース
            ' ----------------------------------------------------------------------
            If Me.rdbFull.Checked = True Then
                ' The source folders are sent only in full mode, as the last batches.
                FTPSetting(sv, nm, ps, "/htdocs/b/p", gPath & "dyn\src\p", False, ts)
                AddLocalFilePath(gPath & "dyn\src\p")
                If Upload() = False Then
                    Return False
                End If
                Clear()

                FTPSetting(sv, nm, ps, "/htdocs/b/s", gPath & "dyn\src\s", False, ts)
                AddLocalFilePath(gPath & "dyn\src\s")
                If Upload() = False Then
                    Return False
                End If
                Clear()
            End If

            Return True

        Catch ex As Exception
            ' The exception is swallowed and reported to the caller only as False.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Uploads numbered subfolders of B_Html, or of B_Html\kaiin when Kaiin is True, to the
    ''' matching directory under /htdocs in a single batch. Unlike LoadFtp, it passes the caller's
    ''' mirror flag on to FTPSetting.
    ''' </summary>
    Private Function LoadFtpImg(ByVal sv As String, ByVal nm As String, ByVal ps As String, ByVal LoopCnt As Integer, ByVal StaticPath As String, _
                                ByVal mirror As Boolean, ByVal ts As Integer, Optional ByVal Kaiin As Boolean = False) As Boolean

        Dim rldPath As String = ""

        Try
            If Kaiin = True Then
                rldPath = gPath & "B_Html\kaiin\"
                ' StaticPath is placed between /htdocs and the trailing segment, so it should
                ' begin with a slash. For example, "/x" gives "/htdocs/x/kaiin/".
                FTPCommand.FTPSetting(sv, nm, ps, "/htdocs" & StaticPath & "/kaiin/", rldPath, mirror, ts)
            Else
                rldPath = gPath & "B_Html\"
                FTPCommand.FTPSetting(sv, nm, ps, "/htdocs" & StaticPath & "/", rldPath, mirror, ts)
            End If

            ' Adds the folders 1 to LoopCnt, skipping 3, 9 and 10. For example, LoopCnt = 11 adds
            ' 1, 2, 4, 5, 6, 7, 8 and 11. A LoopCnt below 1 adds nothing, but Upload is still
            ' called.
            For i As Integer = 1 To LoopCnt
                If i <> 3 And i <> 9 And i <> 10 Then

                    FTPCommand.AddLocalFilePath(rldPath & i)
                End If
            Next

            ' Every added folder goes up in one Upload call. A failure returns False before Clear
            ' runs.
            If FTPCommand.Upload() = False Then
                Return False
            End If
            FTPCommand.Clear()

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

End Class

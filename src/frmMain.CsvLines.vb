' Converts property records and their related lookup tables into tab-separated text, where every
' field is wrapped in double quotes and every line ends in CRLF. CreateBukkenLine and
' CreateLatLngLine each format one DataRow, and the caller supplies the rows. The other functions
' walk a whole DataTable and return one line per row, concatenated into a single string.
' CreateBukkenLine also runs a query per set flag through clsDB.GetDataFromSql on the connection
' it is given, to turn its two flag strings into ID lists. Every function logs an exception
' through cLog.WriteLog with its own name in the tag, then rethrows, so a failure yields no
' partial text.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits Form

#Region " tsv作成関数 "

    ''' <summary>
    ''' 物件tsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="row">物件DataTable dtBukken の１行</param>
    ''' <returns>作成した物件tsvデータのCSV1行</returns>
    Private Function CreateBukkenLine(ByVal row As DataRow, ByVal Cn As OleDbConnection) As String

        CreateBukkenLine = ""

        Dim wBukkenLine As String = ""

        Try
            ' The first field has no leading tab and every later field starts with vbTab, so the
            ' order of these appends is the column order of the output. Inserting or removing one
            ' shifts the position of every column after it. A DBNull value gives an empty string
            ' from ToString, so a null field comes out as two adjacent quote characters. A column
            ' name that the row's table lacks makes the indexer throw, which is logged and
            ' rethrown below.
            wBukkenLine = """" & DoubleQuotePlus(row("物件分類").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("物件番号").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("物件コード").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("種別").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("種目").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("沿線番号").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("沿線").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("駅番号").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("駅名").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("バス").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("徒歩").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("車").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("価格").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("消費税").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("管理費").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("修繕積立費").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("坪単価").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("現状・予想").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("利回り").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("年間収入").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("物件名").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("物件名フリガナ").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("号室").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("間取番号").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("部屋数").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("間取").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("間取詳細").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("地番").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("郵便番号").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("住所1").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("住所2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("和暦築年月").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("西暦築年月").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("引渡時期").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("引渡年月").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("現況").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("地上階").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("地下階").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("階建").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("駐車場").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("駐車場月額").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("方向").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("建築条件").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("計測方法").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("土地面積").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("建物面積").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("私道面積").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("バルコニ面積").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("建ぺい率1").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("容積率1").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("用途地域1").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("建ぺい率2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("容積率2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("用途地域2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("地目").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("建物構造").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("都市計画").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("国土法届出").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("土地権利").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("借地期間年").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("借地期間月").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("借地料").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("棟総戸数").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("管理組合").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("管理形態").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("管理会社").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("登録日").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("確認日").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("特色").ToString) & """"
            ' 特色コード is written here as its raw flag string, and again further down as a derived
            ' list of IDs after the fixed columns.
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("特色コード").ToString) & """"
            ' 特選コード is likewise written raw here and expanded into IDs as the final column of the
            ' line.
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("特選コード").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("小学校区").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("中学校区").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("取引態様").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("手数料").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("手数料単位").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("メモ").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("バス停種別").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("バス停名").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("バス停手段").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("バス停時間").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("建築確認番号").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("沿線番号2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("沿線2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("駅番号2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("駅名2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("バス2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("徒歩2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("車2").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("沿線番号3").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("沿線3").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("駅番号3").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("駅名3").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("バス3").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("徒歩3").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("車3").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("特記事項").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("備考").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("Webコメント").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("公開オプション").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("区分").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("接道状況").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("携帯Webコメント").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("借地期限年").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("借地期限月").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("管理人状況").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("自社").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("元付業者No").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("客付業者No").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("オーナーNo").ToString) & """"
            ' 編集日 is parsed with CDate, which uses the current culture, and is then reformatted to
            ' a fixed year-month-day 24-hour pattern. An empty or DBNull value gives an empty
            ' string, which CDate cannot convert, so a row without 編集日 makes the whole line fail.
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(Format((CDate(row("編集日").ToString)), "yyyy/MM/dd HH:mm:ss")) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("評価点").ToString) & """"
            ' 確認予定日 goes through DateFormat instead of CDate and Format, so its handling of empty
            ' values depends on that helper and not on CDate.
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(DateFormat(row("確認予定日").ToString)) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("地勢").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("最寄施設距離").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("小学校距離").ToString) & """"
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("中学校距離").ToString) & """"
            ' This is the last column copied directly from the row; the two computed ID columns
            ' follow.
            wBukkenLine = wBukkenLine & vbTab & """" & DoubleQuotePlus(row("間取予備").ToString) & """"

            '特色コード取得
            Dim tDt As DataTable = Nothing
            Dim i As Integer
            Dim tokusyokuIDs As String = ""
            ' Each character of 特色コード is a flag whose zero-based position i is looked up as 表示順番 =
            ' i in 特色マスタ, within the 種別番号 taken from 種別. Only the character "1" counts, and any
            ' other character is skipped. An empty code runs no iterations and yields an empty
            ' quoted field.
            For i = 0 To row("特色コード").ToString.Length - 1
                ' 特色コードが立っていればID取得して結合
                If row("特色コード").ToString.Substring(i, 1) = "1" Then
                    ' Val reads the leading numeric part of 種別 and yields 0 when there is none, so
                    ' this lookup does not throw on a blank 種別. One query is issued per set flag.
                    tDt = clsDB.GetDataFromSql(Cn, "SELECT * FROM 特色マスタ WHERE 種別番号 = " & CStr(Val(row("種別").ToString)) & " AND 表示順番 = " & CStr(i))
                    ' Only the first matching row's ID is used, and a flag with no master row adds
                    ' nothing. For example, with code "0101", 種別 "2", and master IDs 10 and 12 at
                    ' positions 1 and 3, the result is "|10||12|". Every ID gets its own pair of
                    ' pipes, so neighbours meet as "||".
                    If Not tDt Is Nothing AndAlso tDt.Rows.Count > 0 Then
                        tokusyokuIDs = tokusyokuIDs & "|" & tDt.Rows(0).Item("ID").ToString & "|"
                    End If
                    ' Each lookup table is cleared and disposed before the next flag's query
                    ' replaces it.
                    tDt.Clear()
                    tDt.Dispose()
                    tDt = Nothing
                End If
            Next
            ' The ID list is appended without DoubleQuotePlus; it holds only ID values and pipe
            ' characters.
            wBukkenLine = wBukkenLine & vbTab & """" & tokusyokuIDs & """"

            '特選コード取得
            Dim switched As Integer = 0
            Dim tokusenIDs As String = ""
            ' 特選コード is decoded the same way as 特色コード, but here the master is filtered by a 0/1
            ' switch instead of by the 種別 number itself.
            For i = 0 To row("特選コード").ToString.Length - 1
                ' 特選コードが立っていればID取得して結合
                If row("特選コード").ToString.Substring(i, 1) = "1" Then
                    ' 種別 below 3 selects switch 0, and 3 or above selects switch 1; for example,
                    ' "2" gives 0 and "5" gives 1. CDbl, unlike Val above, throws on an empty or
                    ' non-numeric 種別. Because this sits inside the flag test, that only happens
                    ' when at least one flag is set.
                    If CDbl(row("種別").ToString) < 3 Then
                        switched = 0
                    Else
                        switched = 1
                    End If
                    tDt = clsDB.GetDataFromSql(Cn, "SELECT * FROM 特選マスタ WHERE 切替フラグ = " & CStr(switched) & " AND 表示順番 = " & CStr(i))
                    If Not tDt Is Nothing AndAlso tDt.Rows.Count > 0 Then
                        ' Same pipe-wrapped format as the 特色 list, for example "|7|" for a single
                        ' matching ID 7.
                        tokusenIDs = tokusenIDs & "|" & tDt.Rows(0).Item("ID").ToString & "|"
                    End If
                    tDt.Clear()
                    tDt.Dispose()
                    tDt = Nothing
                End If
            Next
            ' The last field carries the CRLF terminator, so the caller can concatenate results of
            ' successive calls directly.
            wBukkenLine = wBukkenLine & vbTab & """" & tokusenIDs & """" & vbCrLf

            Return wBukkenLine

        Catch ex As Exception
            ' The log tag names the function, and the exception is rethrown so the caller can stop
            ' or skip the row; the text built so far is discarded.
            cLog.WriteLog("【エラー】【CreateBukkenLine】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' 削除対象物件tsvデータのCSV1行を追加する
    ''' </summary>
    ''' <param name="dtBukken_DEL">物件DataTable dtBukken_DEL</param>
    ''' <param name="dtBukken_DEL_H">物件DataTable dtBukken_DEL_H</param>
    ''' <returns>作成した削除対象物件tsvデータのCSV1行</returns>
    Private Function CreateBukkenDelLine(ByVal dtBukken_DEL As DataTable, ByVal dtBukken_DEL_H As DataTable) As String

        CreateBukkenDelLine = ""

        Dim wBukkenLine As String = ""
        Dim wText As String = ""

        Try
            '現在データ
            Dim rowBDel As DataRow
            ' Every row of the current-data table contributes one line holding only the quoted
            ' 物件番号, with no tabs, since the output has a single column.
            For Each rowBDel In dtBukken_DEL.Rows
                wText = """" & rowBDel("物件番号").ToString & """"
                wBukkenLine = wBukkenLine & wText & vbCrLf
            Next rowBDel

            '履歴データ
            Dim rowBDelH As DataRow
            ' History rows are appended after all current rows in the same one-column format. A
            ' number present in both tables appears twice, because no duplicates are removed. Two
            ' empty tables give an empty string.
            For Each rowBDelH In dtBukken_DEL_H.Rows
                wText = """" & rowBDelH("物件番号").ToString & """"
                wBukkenLine = wBukkenLine & wText & vbCrLf
            Next rowBDelH

            Return wBukkenLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateBukkenDelLine】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' 画像tsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="dtImages">画像DataTable dtImages</param>
    ''' <returns>作成した画像tsvデータのCSV1行</returns>
    Private Function CreateImagesLine(ByVal dtImages As DataTable) As String

        CreateImagesLine = ""

        Dim wImagesLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' As in CreateBukkenLine, the comments go through DoubleQuotePlus so that a quote in
            ' them cannot end the field; the other fields here and in the other table-based
            ' functions below are written as stored. One CRLF-terminated line is produced per row,
            ' and an empty table returns an empty string.
            For Each row In dtImages.Rows
                ' Each image row becomes eight columns: ID, 物件番号, 種類, 表示順, the two publish flags,
                ' and the two comment fields.
                wText = """" & row("ID").ToString & """"
                wText = wText & vbTab & """" & row("物件番号").ToString & """"
                wText = wText & vbTab & """" & row("種類").ToString & """"
                wText = wText & vbTab & """" & row("表示順").ToString & """"
                wText = wText & vbTab & """" & row("公開").ToString & """"
                wText = wText & vbTab & """" & row("画像公開").ToString & """"
                wText = wText & vbTab & """" & DoubleQuotePlus(row("コメント").ToString) & """"
                wText = wText & vbTab & """" & DoubleQuotePlus(row("簡易コメント").ToString) & """"
                wImagesLine = wImagesLine & wText & vbCrLf
            Next row

            Return wImagesLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateImagesLine】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' 地図緯度経度tsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="row">画像DataTable dtBukken_latlng の１行</param>
    ''' <returns>作成した地図緯度経度tsvデータのCSV1行</returns>
    Private Function CreateLatLngLine(ByVal row As DataRow) As String

        CreateLatLngLine = ""

        Dim wLatLngLine As String = ""

        Try
            ' Unlike the table-based functions, this formats a single row, so the caller loops
            ' over dtBukken_latlng and concatenates. The columns are ID, 物件ID, latitude,
            ' longitude, two publish flags, 名称, コメント, and 分類ID.
            wLatLngLine = """" & row("ID").ToString & """"
            wLatLngLine = wLatLngLine & vbTab & """" & row("物件ID").ToString & """"
            wLatLngLine = wLatLngLine & vbTab & """" & row("緯度").ToString & """"
            wLatLngLine = wLatLngLine & vbTab & """" & row("経度").ToString & """"
            wLatLngLine = wLatLngLine & vbTab & """" & row("GoogleMap公開").ToString & """"
            wLatLngLine = wLatLngLine & vbTab & """" & row("会員公開").ToString & """"
            ' 名称 is written as stored; only コメント below goes through DoubleQuotePlus.
            wLatLngLine = wLatLngLine & vbTab & """" & row("名称").ToString & """"
            wLatLngLine = wLatLngLine & vbTab & """" & DoubleQuotePlus(row("コメント").ToString) & """"
            wLatLngLine = wLatLngLine & vbTab & """" & row("分類ID").ToString & """"

            ' The terminator is appended separately after the last field, matching the
            ' CRLF-per-line format of the other functions.
            wLatLngLine = wLatLngLine & vbCrLf

            Return wLatLngLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateLatLngLine】" & ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 接道tsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="dtSetudo">接道DataTable dtSetudo</param>
    ''' <returns>作成した接道tsvデータのCSV1行</returns>
    Private Function CreateSetudoLine(ByVal dtSetudo As DataTable) As String

        CreateSetudoLine = ""

        Dim wSetudoLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' Each road-frontage row becomes seven columns, starting with 物件番号 and 表示順, which
            ' identify the row within its property.
            For Each row In dtSetudo.Rows
                wText = """" & row("物件番号").ToString & """"
                wText = wText & vbTab & """" & row("表示順").ToString & """"
                wText = wText & vbTab & """" & row("種別").ToString & """"
                wText = wText & vbTab & """" & row("位置指定").ToString & """"
                wText = wText & vbTab & """" & row("方向").ToString & """"
                wText = wText & vbTab & """" & row("幅員").ToString & """"
                wText = wText & vbTab & """" & row("接面").ToString & """"
                wSetudoLine = wSetudoLine & wText & vbCrLf
            Next row

            Return wSetudoLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateSetudoLine】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' 諸費用tsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="dtSyohiyou">諸費用DataTable dtSyohiyou</param>
    ''' <returns>作成した画像諸費用データのCSV1行</returns>
    Private Function CreateSyohiyouLine(ByVal dtSyohiyou As DataTable) As String

        CreateSyohiyouLine = ""

        Dim wSyohiyouLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' Each cost row becomes four columns: 物件番号, 表示順, the cost name, and the amount, with
            ' the amount written as its ToString text.
            For Each row In dtSyohiyou.Rows
                wText = """" & row("物件番号").ToString & """"
                wText = wText & vbTab & """" & row("表示順").ToString & """"
                wText = wText & vbTab & """" & row("諸費用名").ToString & """"
                wText = wText & vbTab & """" & row("諸費用額").ToString & """"
                wSyohiyouLine = wSyohiyouLine & wText & vbCrLf
            Next row

            Return wSyohiyouLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateSyohiyouLine】" & ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 沿線tsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="dtEnsen">沿線DataTable dtEnsen</param>
    ''' <returns>作成した沿線tsvデータのCSV1行</returns>
    Private Function CreateEnsenLine(ByVal dtEnsen As DataTable) As String

        CreateEnsenLine = ""

        Dim wEnsenLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' Each line has four columns built from three source columns, because 沿線名 is written
            ' into both the second and third positions.
            For Each row In dtEnsen.Rows
                wText = """" & row("沿線番号").ToString & """"
                wText = wText & vbTab & """" & row("沿線名").ToString & """"
                wText = wText & vbTab & """" & row("沿線名").ToString & """"
                wText = wText & vbTab & """" & row("表示順位").ToString & """"
                wEnsenLine = wEnsenLine & wText & vbCrLf
            Next row

            Return wEnsenLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateEnsenLine】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' 駅tsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="dtEki">駅DataTable dtEki</param>
    ''' <returns>作成した駅tsvデータのCSV1行</returns>
    Private Function CreateEkiLine(ByVal dtEki As DataTable) As String

        CreateEkiLine = ""

        Dim wEkiLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' As with the line table, 駅名 fills both the third and fourth columns, giving seven
            ' output columns from six source columns.
            For Each row In dtEki.Rows
                wText = """" & row("沿線番号").ToString & """"
                wText = wText & vbTab & """" & row("駅番号").ToString & """"
                wText = wText & vbTab & """" & row("駅名").ToString & """"
                wText = wText & vbTab & """" & row("駅名").ToString & """"
                wText = wText & vbTab & """" & row("動的表示").ToString & """"
                wText = wText & vbTab & """" & row("動的表示J").ToString & """"
                wText = wText & vbTab & """" & row("表示順位").ToString & """"
                wEkiLine = wEkiLine & wText & vbCrLf
            Next row

            Return wEkiLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateEkiLine】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' 間取りtsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="dtMadori">間取りDataTable dtMadori</param>
    ''' <returns>作成した間取りtsvデータのCSV1行</returns>
    Private Function CreateMadoriLine(ByVal dtMadori As DataTable) As String

        CreateMadoriLine = ""

        Dim wMadoriLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' Each layout row becomes three columns: 間取番号, 間取, and 表示順.
            For Each row In dtMadori.Rows
                wText = """" & row("間取番号").ToString & """"
                wText = wText & vbTab & """" & row("間取").ToString & """"
                wText = wText & vbTab & """" & row("表示順").ToString & """"
                wMadoriLine = wMadoriLine & wText & vbCrLf
            Next row

            Return wMadoriLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateMadoriLine】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' カテゴリtsvデータのCSV1行作成
    ''' </summary>
    Private Function CreateCategoryLine(ByVal dtCategory As DataTable) As String

        CreateCategoryLine = ""

        Dim wCategoryLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' This reads English-named columns, unlike the tables above, and each row becomes four
            ' columns. A table built with different column names fails here on the first row.
            For Each row In dtCategory.Rows
                wText = """" & row("Category_no").ToString & """"
                wText = wText & vbTab & """" & row("Syubetu").ToString & """"
                wText = wText & vbTab & """" & row("Category_name").ToString & """"
                wText = wText & vbTab & """" & row("Sort_no").ToString & """"
                wCategoryLine = wCategoryLine & wText & vbCrLf
            Next row

            Return wCategoryLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateCategoryLine】" & ex.Message)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 特色tsvデータのCSV1行作成
    ''' </summary>
    Private Function CreateTraitLine(ByVal dtTrait As DataTable) As String

        CreateTraitLine = ""

        Dim wTraitLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' Each trait row becomes six columns; Category_no and Syubetu come first, in the same
            ' order as the category output, followed by Trait_no, Trait_name, Origin_no, and
            ' Sort_no.
            For Each row In dtTrait.Rows
                wText = """" & row("Category_no").ToString & """"
                wText = wText & vbTab & """" & row("Syubetu").ToString & """"
                wText = wText & vbTab & """" & row("Trait_no").ToString & """"
                wText = wText & vbTab & """" & row("Trait_name").ToString & """"
                wText = wText & vbTab & """" & row("Origin_no").ToString & """"
                wText = wText & vbTab & """" & row("Sort_no").ToString & """"
                wTraitLine = wTraitLine & wText & vbCrLf
            Next row

            Return wTraitLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateTraitLine】" & ex.Message)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' おすすめtsvデータのCSV1行作成
    ''' </summary>
    ''' <param name="dtRecommend">おすすめDataTable dtRecommend</param>
    ''' <returns>作成したおすすめtsvデータのCSV1行</returns>
    Private Function CreateRecommendLine(ByVal dtRecommend As DataTable) As String

        CreateRecommendLine = ""

        Dim wRecommendLine As String = ""
        Dim wText As String = ""

        Try
            Dim row As DataRow
            ' Each recommendation row becomes two columns, the property number and its sort
            ' position. An empty table gives an empty string.
            For Each row In dtRecommend.Rows
                wText = """" & row("Bukken_no").ToString & """"
                wText = wText & vbTab & """" & row("Sort_no").ToString & """"
                wRecommendLine = wRecommendLine & wText & vbCrLf
            Next row

            Return wRecommendLine

        Catch ex As Exception
            cLog.WriteLog("【エラー】【CreateRecommendLine】" & ex.Message)
            Throw ex
        End Try

    End Function

#End Region

End Class

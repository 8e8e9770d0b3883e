' Builds five fixed layouts for the form's bottom detail area and stores each one as a DataTable
' in DsDetailBottom. Each table has four text columns holding two name/item pairs side by side, so
' every row can show up to two entries. A Select Case on the loop index picks the entries for each
' layout. Every table ends with exactly 20 rows: its filled entries come first, and blank rows pad
' out the rest. Any exception is written through cLog.WriteLog and then rethrown to the caller.
Imports System.Data.SqlClient
Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Run this only once for a given DsDetailBottom. DataSet.Tables.Add throws
    ''' DuplicateNameException if a table with the same name is already in the set, so a second call
    ''' would fail on the table for index 0. Tables are added in index order, so a failure partway
    ''' through leaves the earlier tables in the set.
    ''' </summary>
    Private Sub InitBottomTableDet()
        Try
            ' A new DataTable is created on each pass. A DataTable can belong to only one DataSet,
            ' so adding the same instance again would raise an ArgumentException.
            Dim _DT As DataTable

            ' In Visual Basic the bounds 0 To 4 are inclusive, giving five passes. The Select
            ' below has a Case for each of the five indices and no Case Else.
            For i = 0 To 4
                _DT = New DataTable
                ' The & operator turns the index into text, so the five names differ only by their
                ' trailing digit, 0 through 4.
                _DT.TableName = DetailBottom & i
                ' Columns added by name alone get the String type. Rows.Add fills columns by
                ' position, so each four-element array maps in this order: Name1, Item1, Name2,
                ' Item2.
                _DT.Columns.Add("DetailBottomName1")
                _DT.Columns.Add("DetailBottomItem1")
                _DT.Columns.Add("DetailBottomName2")
                _DT.Columns.Add("DetailBottomItem2")
                ' Each Item value is a separate string from its label and does not always match
                ' it. For example, the label 建ぺい率 is paired with the item 建ぺい率1. Blank strings
                ' mark unused cells, and rows with all four cells blank act as padding.
                Select Case i
                    ' Layout 0 has 9 filled rows followed by 11 blank rows, for 20 rows in total.
                    ' Its first row uses only the left pair.
                    Case 0
                        ' Row 1
                        _DT.Rows.Add(New Object() {"物件番号", "物件番号", "", ""})
                        ' Row 2
                        _DT.Rows.Add(New Object() {"交通", "交通", "学区", "学区"})
                        '3
                        _DT.Rows.Add(New Object() {"建ぺい率", "建ぺい率1", "容積率", "容積率1"})
                        '4
                        _DT.Rows.Add(New Object() {"地目", "地目", "用途地域", "用途地域1"})
                        '5
                        _DT.Rows.Add(New Object() {"取引態様", "取引態様", "私道面積", "私道面積"})
                        '6
                        _DT.Rows.Add(New Object() {"土地権利", "土地権利", "借地料", "借地料"})
                        '7
                        _DT.Rows.Add(New Object() {"間取詳細", "間取詳細", "諸費用", "諸費用(全て)"})
                        '8
                        _DT.Rows.Add(New Object() {"接道", "接道(全て)", "", ""})
                        '9
                        _DT.Rows.Add(New Object() {"特色", "特色", "", ""})
                        '10
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                    ' Layout 1 has 8 filled rows followed by 12 blank rows, for 20 in total. Its
                    ' first two rows match layout 0, but from row 3 it lists a different set of
                    ' entries.
                    Case 1
                        ' 協力会社
                        ' Row 1
                        _DT.Rows.Add(New Object() {"物件番号", "物件番号", "", ""})
                        ' Row 2
                        _DT.Rows.Add(New Object() {"交通", "交通", "学区", "学区"})
                        '3
                        _DT.Rows.Add(New Object() {"駐車場", "駐車場", "駐車場料金", "駐車場月額"})
                        '4
                        _DT.Rows.Add(New Object() {"修繕費", "修繕積立費", "諸費用", "諸費用(全て)"})
                        '5
                        _DT.Rows.Add(New Object() {"総戸数", "棟総戸数", "階/階建", "階/階建"})
                        '6
                        _DT.Rows.Add(New Object() {"取引態様", "取引態様", "用途地域", "用途地域1"})
                        '7
                        _DT.Rows.Add(New Object() {"管理形態", "管理形態", "バルコニ方向", "方向"})
                        '8
                        _DT.Rows.Add(New Object() {"特色", "特色", "", ""})

                        '10
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                    ' Layout 2 has 10 filled rows followed by 10 blank rows, for 20 in total. Its
                    ' rows 1 to 5 are the same as layout 0, and from row 6 the entries change.
                    Case 2
                        ' 会長
                        'Row 1
                        _DT.Rows.Add(New Object() {"物件番号", "物件番号", "", ""})
                        ' Row 2
                        _DT.Rows.Add(New Object() {"交通", "交通", "学区", "学区"})
                        '3
                        _DT.Rows.Add(New Object() {"建ぺい率", "建ぺい率1", "容積率", "容積率1"})
                        '4
                        _DT.Rows.Add(New Object() {"地目", "地目", "用途地域", "用途地域1"})
                        '5
                        _DT.Rows.Add(New Object() {"取引態様", "取引態様", "私道面積", "私道面積"})
                        '6
                        _DT.Rows.Add(New Object() {"現況", "現況", "建築条件", "建築条件"})
                        '7
                        _DT.Rows.Add(New Object() {"借地料", "借地料", "都市計画", "都市計画"})
                        '8
                        _DT.Rows.Add(New Object() {"諸費用", "諸費用(全て)", "", ""})
                        '9
                        _DT.Rows.Add(New Object() {"接道", "接道(全て)", "", ""})
                        '10
                        _DT.Rows.Add(New Object() {"特色", "特色", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                    ' Layout 3 has 11 filled rows followed by 9 blank rows, for 20 in total.
                    ' Unlike layouts 0 to 2, its row 2 uses only the left pair, and 学区 does not
                    ' appear.
                    Case 3

                        'ワンルーム　マンション投資
                        ' Row 1
                        _DT.Rows.Add(New Object() {"物件番号", "物件番号", "", ""})
                        ' Row 2
                        _DT.Rows.Add(New Object() {"交通", "交通", "", ""})
                        '3
                        _DT.Rows.Add(New Object() {"総戸数", "棟総戸数", "階/階建", "階/階建"})
                        '4
                        _DT.Rows.Add(New Object() {"年間収入", "年間収入", "利回り", "利回り"})
                        '5
                        _DT.Rows.Add(New Object() {"建ぺい率", "建ぺい率1", "容積率", "容積率1"})
                        '6
                        _DT.Rows.Add(New Object() {"地目", "地目", "用途地域", "用途地域1"})
                        '7
                        _DT.Rows.Add(New Object() {"取引態様", "取引態様", "都市計画", "都市計画"})
                        '8
                        _DT.Rows.Add(New Object() {"土地権利", "土地権利", "諸費用", "諸費用(全て)"})
                        '9
                        _DT.Rows.Add(New Object() {"現況", "現況", "", ""})
                        '10
                        _DT.Rows.Add(New Object() {"接道", "接道(全て)", "", ""})
                        '11
                        _DT.Rows.Add(New Object() {"特色", "特色", "", ""})

                        '12
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        ' These eight blank rows, together with the one just above, fill rows 12
                        ' to 20. That keeps this table at the same 20-row count as the other
                        ' layouts.
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                        _DT.Rows.Add(New Object() {"", "", "", ""})
                    ' Layout 4 has 12 filled rows followed by 8 blank rows, for 20 in total. Its
                    ' rows 1 to 7 are identical to layout 3, and from row 8 it adds entries such
                    ' as 建築条件 and 借地料.
                    Case 4
                        'HPファミリー・ワンルーム投資マンション・アパート用
                        '   * Row 1
                        _DT.Rows.Add(New Object() {"物件番号", "物件番号", "", ""})
                        '   *Row 2
                        _DT.Rows.Add(New Object() {"交通", "交通", "", ""})
                        '   *Row 3
                        _DT.Rows.Add(New Object() {"総戸数", "棟総戸数", "階/階建", "階/階建"})
                        '   *Row 4
                        _DT.Rows.Add(New Object() {"年間収入", "年間収入", "利回り", "利回り"})
                        '   *Row 5
                        _DT.Rows.Add(New Object() {"建ぺい率", "建ぺい率1", "容積率", "容積率1"})
                        '   *Row 6
                        _DT.Rows.Add(New Object() {"地目", "地目", "用途地域", "用途地域1"})
                        '   *Row 7
                        _DT.Rows.Add(New Object() {"取引態様", "取引態様", "都市計画", "都市計画"})
                        '   *Row 8
                        _DT.Rows.Add(New Object() {"現況", "現況", "建築条件", "建築条件"})
                        '   *Row 9
                        _DT.Rows.Add(New Object() {"土地権利", "土地権利", "借地料", "借地料"})
                        '  * Row 10
                        _DT.Rows.Add(New Object() {"諸費用", "諸費用(全て)", "", ""})
                        '   *Row 11
                        _DT.Rows.Add(New Object() {"接道", "接道(全て)", "", ""})
                        '   *Row 12
                        _DT.Rows.Add(New Object() {"特色", "特色", "", ""})

                        '   *Row 13
                        _DT.Rows.Add(New Object() {"", "", "", ""})

                        '   *Row 14
                        _DT.Rows.Add(New Object() {"", "", "", ""})

                        '   *Row 15
                        _DT.Rows.Add(New Object() {"", "", "", ""})

                        '   *Row 16
                        _DT.Rows.Add(New Object() {"", "", "", ""})

                        '   *Row 17
                        _DT.Rows.Add(New Object() {"", "", "", ""})

                        '   *Row 18
                        _DT.Rows.Add(New Object() {"", "", "", ""})

                        '   *Row 19
                        _DT.Rows.Add(New Object() {"", "", "", ""})

                        '   *Row 20
                        _DT.Rows.Add(New Object() {"", "", "", ""})

                End Select
                ' The add sits after End Select but inside the loop, so each of the five tables is
                ' added only once its rows are filled.
                DsDetailBottom.Tables.Add(_DT)
            Next
        Catch ex As Exception
            ' Only ex.Message is logged, with a fixed prefix naming this method. The exception
            ' type and stack trace are not written.
            cLog.WriteLog("【エラー】【InitBottomTableDet】" & ex.Message)
            ' The exception is rethrown so the caller learns that the setup failed. Any tables
            ' already added by earlier passes are not removed.
            Throw ex
        End Try
    End Sub

End Class

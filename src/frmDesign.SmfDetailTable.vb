' Builds the detail-item lookup tables for five property layouts and stores them in the shared
' DsDetailItemSMF DataSet, where other code can find them by name. InitItemTableDetSMF creates one
' table per layout index from 0 to 4. Each row pairs a display label with the item key it draws
' from, and each table is padded with blank rows. Because the table names are fixed, the method
' must run only once against a DataSet that does not already hold these tables.
Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

#Region "Field"

    '20160914 Start 2-4.次世代
    '20160914 End
#End Region

#Region "Init Data"
    ''' <summary>
    ''' Each pass of the loop fills one two-column table and adds it to DsDetailItemSMF. A failure
    ''' part way through leaves the tables already added in the DataSet. A second call on the same
    ''' DataSet fails, because DataSet.Tables.Add rejects a table name that is already present.
    ''' </summary>
    Private Sub InitItemTableDetSMF()
        Dim dt As DataTable
        Try
            ' The index runs from 0 to 4, and it both selects the row set in the Select Case and
            ' forms the table name suffix. Changing this range without adding a matching Case
            ' would add a table that has only columns and no rows.
            For i As Integer = 0 To 4
                dt = New DataTable
                ' The name is DetailItemSMF followed by the index, for example DetailItemSMF &
                ' "2". Code that looks a table up must build the same name.
                dt.TableName = DetailItemSMF & i
                ' Neither column is given a type, so both are String columns. Rows.Add fills them
                ' by position: the first value is the label in smfDetailName and the second is the
                ' key in smfDetailItem.
                dt.Columns.Add("smfDetailName")
                dt.Columns.Add("smfDetailItem")
                ' In several rows the label and the key differ: 所在地 maps to 住所1, 築年月 maps to
                ' 西暦築年月, and 諸費用 maps to 諸費用(全て). Edit only the second value when an item must
                ' point to a different key.
                Select Case i
                    Case 0 '0：新築分譲戸建用
                        dt.Rows.Add("価格", "価格")
                        dt.Rows.Add("間取", "間取")
                        dt.Rows.Add("間取詳細", "間取詳細")
                        dt.Rows.Add("所在地", "住所1")
                        dt.Rows.Add("学区", "学区")
                        dt.Rows.Add("最寄施設", "最寄施設")
                        dt.Rows.Add("種目", "種目")
                        dt.Rows.Add("土地面積", "土地面積")
                        dt.Rows.Add("建物面積", "建物面積")
                        dt.Rows.Add("建ぺい率", "建ぺい率1")
                        dt.Rows.Add("容積率", "容積率1")
                        dt.Rows.Add("建物構造", "建物構造")
                        dt.Rows.Add("地目", "地目")
                        dt.Rows.Add("土地権利", "土地権利")
                        dt.Rows.Add("借地料", "借地料")
                        dt.Rows.Add("用途地域", "用途地域1")
                        dt.Rows.Add("取引態様", "取引態様")
                        dt.Rows.Add("築年月", "西暦築年月")
                        dt.Rows.Add("引渡時期", "引渡時期")
                        dt.Rows.Add("諸費用", "諸費用(全て)")
                        dt.Rows.Add("接道", "接道(全て)")
                        dt.Rows.Add("特色", "特色")

                        ' The blank rows bring this table to 30 rows: 22 filled rows plus 8
                        ' blanks. Every other Case also reaches exactly 30 rows, so any row added
                        ' or removed should be balanced by a blank row.
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")

                    Case 1 '1：マンション用
                        dt.Rows.Add("種目", "種目")
                        dt.Rows.Add("価格", "価格")
                        dt.Rows.Add("物件名", "物件名")
                        dt.Rows.Add("間取", "間取")
                        dt.Rows.Add("間取詳細", "間取詳細")
                        dt.Rows.Add("総戸数", "棟総戸数")
                        dt.Rows.Add("階/階建", "階/階建")
                        dt.Rows.Add("所在地", "住所1")
                        dt.Rows.Add("学区", "学区")
                        dt.Rows.Add("最寄施設", "最寄施設")
                        dt.Rows.Add("専有面積", "専有面積")
                        dt.Rows.Add("バルコニ面積", "バルコニ面積")
                        dt.Rows.Add("バルコニ方向", "方向")
                        dt.Rows.Add("建物構造", "建物構造")
                        dt.Rows.Add("駐車場", "駐車場")
                        dt.Rows.Add("駐車場料金", "駐車場月額")
                        dt.Rows.Add("修繕積立費", "修繕積立費")
                        dt.Rows.Add("取引態様", "取引態様")
                        dt.Rows.Add("用途地域", "用途地域1")
                        dt.Rows.Add("管理形態", "管理形態")
                        dt.Rows.Add("築年月", "西暦築年月")
                        dt.Rows.Add("引渡時期", "引渡時期")
                        dt.Rows.Add("諸費用", "諸費用(全て)")
                        dt.Rows.Add("特色", "特色")

                        ' 24 filled rows plus these 6 blanks make 30 rows.
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")

                    Case 2 '2：土地単品用
                        dt.Rows.Add("価格", "価格")
                        dt.Rows.Add("坪単価", "坪単価")
                        dt.Rows.Add("所在地", "住所1")
                        dt.Rows.Add("学区", "学区")
                        dt.Rows.Add("最寄施設", "最寄施設")
                        dt.Rows.Add("種目", "種目")
                        dt.Rows.Add("土地面積", "土地面積")
                        dt.Rows.Add("私道面積", "私道面積")
                        dt.Rows.Add("建ぺい率", "建ぺい率1")
                        dt.Rows.Add("容積率", "容積率1")
                        dt.Rows.Add("地目", "地目")
                        dt.Rows.Add("土地権利", "土地権利")
                        dt.Rows.Add("借地料", "借地料")
                        dt.Rows.Add("用途地域", "用途地域1")
                        dt.Rows.Add("取引態様", "取引態様")
                        dt.Rows.Add("現況", "現況")
                        dt.Rows.Add("建築条件", "建築条件")
                        dt.Rows.Add("引渡時期", "引渡時期")
                        dt.Rows.Add("諸費用", "諸費用(全て)")
                        dt.Rows.Add("接道", "接道(全て)")
                        dt.Rows.Add("特色", "特色")

                        ' 21 filled rows plus these 9 blanks make 30 rows.
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")

                    Case 3 '3：一棟マンション1ヶ所用
                        dt.Rows.Add("価格", "価格")
                        dt.Rows.Add("所在地", "住所1")
                        dt.Rows.Add("最寄施設", "最寄施設")
                        dt.Rows.Add("種目", "種目")
                        dt.Rows.Add("土地面積", "土地面積")

                        ' The filled rows of this Case are split by a blank source line, and they
                        ' still count as one run: 5 before the gap and 18 after it, 23 in all.
                        dt.Rows.Add("建物面積", "建物面積")
                        dt.Rows.Add("総戸数", "棟総戸数")
                        dt.Rows.Add("年収", "年間収入")
                        dt.Rows.Add("利回り", "利回り")
                        dt.Rows.Add("建ぺい率", "建ぺい率1")
                        dt.Rows.Add("容積率", "容積率1")
                        dt.Rows.Add("建物構造", "建物構造")
                        dt.Rows.Add("地目", "地目")
                        dt.Rows.Add("土地権利", "土地権利")
                        dt.Rows.Add("用途地域", "用途地域1")
                        dt.Rows.Add("都市計画", "都市計画")
                        dt.Rows.Add("取引態様", "取引態様")
                        dt.Rows.Add("現況", "現況")
                        dt.Rows.Add("築年月", "西暦築年月")
                        dt.Rows.Add("引渡時期", "引渡時期")
                        dt.Rows.Add("諸費用", "諸費用(全て)")
                        dt.Rows.Add("接道", "接道(全て)")
                        dt.Rows.Add("特色", "特色")

                        ' 23 filled rows plus these 7 blanks make 30 rows.
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")

                    Case 4 '4：一棟マンション2ヶ所用(2014/04/10現在最大3箇所)
                        dt.Rows.Add("価格", "価格")
                        dt.Rows.Add("所在地", "住所1")
                        dt.Rows.Add("最寄施設", "最寄施設")
                        dt.Rows.Add("種目", "種目")
                        dt.Rows.Add("建物面積", "建物面積")
                        dt.Rows.Add("坪単価", "坪単価")
                        dt.Rows.Add("総戸数", "棟総戸数")
                        dt.Rows.Add("年収", "年間収入")
                        dt.Rows.Add("利回り", "利回り")
                        dt.Rows.Add("建ぺい率", "建ぺい率1")
                        dt.Rows.Add("容積率", "容積率1")
                        dt.Rows.Add("建物構造", "建物構造")
                        dt.Rows.Add("地目", "地目")
                        dt.Rows.Add("土地権利", "土地権利")
                        dt.Rows.Add("借地料", "借地料")
                        dt.Rows.Add("用途地域", "用途地域1")
                        dt.Rows.Add("都市計画", "都市計画")
                        dt.Rows.Add("取引態様", "取引態様")
                        dt.Rows.Add("現況", "現況")
                        dt.Rows.Add("建築条件", "建築条件")
                        dt.Rows.Add("築年月", "西暦築年月")
                        dt.Rows.Add("引渡時期", "引渡時期")
                        dt.Rows.Add("諸費用", "諸費用(全て)")
                        dt.Rows.Add("接道", "接道(全て)")
                        dt.Rows.Add("特色", "特色")

                        ' 25 filled rows plus these 5 blanks make 30 rows, the smallest padding of
                        ' the five tables.
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                        dt.Rows.Add("", "")
                End Select
                ' The table joins the shared DataSet only after all of its rows are in place, so a
                ' table that is found by name is already complete.
                DsDetailItemSMF.Tables.Add(dt)
            Next

        Catch ex As Exception
            ' The error is logged with the method name before it is rethrown, so the caller still
            ' receives the exception and must handle it.
            cLog.WriteLog("【エラー】【InitItemTableDetSMF】" & ex.Message)
            Throw ex
        End Try

    End Sub
#End Region

#Region "Component Designer"

    ''20160912 Start 2-4.次世代
    ''項目追加
    ''20160914 End

#End Region

End Class

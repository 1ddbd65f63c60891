' Defines the column indexes of the import spread sheet and runs the main flow that imports
' vehicle data from a text file. S_MainProc reads the file named by ObjStrFileName, checks the
' rows for duplicates, rebuilds the sheet data, and then shows the result panels and the
' duplicate-choice groups. The shared flag ObjBlnStop is cleared first and tested after each
' stage. If a stage sets it, the flow ends with the sheet left hidden.
Option Explicit On

Imports FarPoint.Win.Spread

''' <summary>
''' 車輌情報インポートの処理部分
''' </summary>
''' <remarks></remarks>
Partial Class frm_InportCar
    Inherits System.Windows.Forms.Form

#Region " 列定義のEnum "
    ''' <summary>
    ''' Members number from zero in declaration order and serve as spread column indexes, so
    ''' ConvertMemo is 0 and ShadaiBango is 1. Inserting a member shifts every later index.
    ''' </summary>
    Enum ObjSpd
        ConvertMemo
        ShadaiBango
        CustomerCd
        CarName
        CarKindNm
        JidoshaShubetsu
        Youto
        JikaJigyoKbn
        ShataiKeijo
        RikuunKyoku
        NumPlateNum1
        NumPlateKigo
        NumPlateNum2
        GradeType
        BodyColor
        Katashiki
        GendokiKatashiki
        Doors
        SaidaiSekisai1
        SaidaiSekisai2
        sharyoSojuryo1
        sharyoSojuryo2
        JoshaTeiin1
        JoshaTeiin2
        SharyoJuryo
        JikuJuMaeMae
        JikuJuMaeAto
        JikuJuAtoMae
        JikuJuAtoAto
        SizeNagasa
        SizeHaba
        SizeTakasa
        NenryoShurui
        ShonenGengo
        ShonenNen
        ShonenTuki
        DateToroku
        DateShaken
        KatashikiNo
        RuibetsuNo
        SoHaikiryo1
        HaikiryoUnit1
        Hensokuki
        Sobihin
        ShinChuKbn
        NoshaKbn
        DateNosha
        SokoKyoriNosha
        HoshoKbn
        HoshoMonths
        HoshoKyori
        SokoKyori
        OwnerName
        OwnerAddress
        OperaterName
        OperaterAddress
        SiyoHonkyoti
        Notes
        NiniHokenShurui
        NiniHokenSharyoMensekiKin
        NiniHokenSharyoShurui
        NiniHokenSharyoKin
        NiniHokenGenteiShurui
        NiniHokenTaijinKbn
        NiniHokenTaijinShurui
        NiniHokenTaibutsuKbn
        NiniHokenTaibutsuShurui
        NiniHokenTojoshaShurui
        NiniHokenTojoshaKin
        NiniHokenCompany
        NiniHokenShoshoNo
        NiniHokenSta
        NiniHokenEnd
        JibaisekiCompany
        JibaisekiShoshoNo
        JibaisekiSta
        JibaisekiEnd
        SecretNotes
        PictureName1
        PictureName2
        PictureName3
        PictureName4
        PictureName5
        PictureDir
        SoHaikiryo2
        HaikiryoUnit2
        CustomerName
        ShataiKeijoNm
        M005_30
        M006_31
        M007_32
        M033_48
        M041_24
        M084_27
        NiniHokenKin_84
        ''' <summary>
        ''' Sits after the last real column, so its value (95) equals the column count.
        ''' </summary>
        ColumnEnd
    End Enum
#End Region

#Region " 状態管理用の変数 "
    '停止ボタン　ONオフフラグ
    '車テーブルに一番最後にインポートする時の連番を作る為の変数
    '他のINDEXのインポート時に一番最後にインポートした連番が欲しいので
    '次の連番を作る為の変数とは別に一番最後に連番
    'インポートのテキストファイル名
#End Region

#Region " インポートファイルを読み込む（メイン処理） "

    Private Sub S_MainProc()

        lblInfoSpd.Text = "読込中です。"
        ProgressBar1.Visible = True
        ObjBlnStop = False
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The whole form is disabled while the DoEvents calls let the label and cursor repaint, so
        ' user input cannot start another action mid-import.
        Me.Enabled = False
        FpSpread1.Visible = False
        PnlCustCarNoResult.Visible = False
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        PnlCustCdResult.Visible = False

        ' Later stages run only when the read returns a positive number. Zero or less skips
        ' straight to the final cleanup.
        If P_ReadFile(ObjStrFileName) > 0 Then
            lblInfoSpd.Text = "読込データ内容確認中"
            Application.DoEvents()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            S_SetDblCodeOnSpread()
            ' Each later stage runs only if the previous one left ObjBlnStop False.
            If ObjBlnStop = False Then
                S_ReSetSpreadData()
                If ObjBlnStop = False Then

                    PnlCustCarNoResult.Visible = True
                    ' Each duplicate-handling group appears only when its duplicate count is above
                    ' zero, and it starts on its skip option.
                    If ObjIntDblIndexCnt > 0 Then
                        GroupBox1.Visible = True
                        Rbtn1Skip.Checked = True
                    End If
                    If ObjIntDblIndexCntImpData > 0 Then
                        GroupBox2.Visible = True
                        RbtnDbl2_1Skip.Checked = True
                    End If
                    FpSpread1.Visible = True
                    PnlCustCdResult.Visible = True
                End If
            End If
        End If
        ' Cleanup runs on every path, so the count shown is whatever the sheet holds, even after a
        ' failed read or a stop.
        Me.Enabled = True
        lblInfoSpd.Text = FpSpread1.ActiveSheet.RowCount & " 件表示中"
        ProgressBar1.Value = ProgressBar1.Maximum
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ProgressBar1.Visible = False

    End Sub

#End Region

End Class

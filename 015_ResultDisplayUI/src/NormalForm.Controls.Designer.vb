Partial Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    '通常レイアウト
    Friend WithEvents tsbNormal As FZ_CustomControl.TabSwitchButtons                            '表示タブスイッチ
    Friend WithEvents tcNormal As System.Windows.Forms.TabControl
    Friend WithEvents tabDisplay As System.Windows.Forms.TabPage

    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow               'image表示
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton                          'OK
    Friend WithEvents zoomMain As FZ_CustomControl.ZoomBrowser               '        Zoomツール
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton                      'キャンセル

    Friend WithEvents pnlFigure As FZ_CustomControl.GroupPanel                     'フィギュアグループ
    Friend WithEvents pnlView As FZ_CustomControl.GroupPanel                      '        表示グループ
    Friend WithEvents btnAdd As FZ_CustomControl.ImageButton                        '        追加
    Friend WithEvents btnEdit As FZ_CustomControl.ImageButton                        '        編集
    Friend WithEvents listDisplay As System.Windows.Forms.ListView                           '        表示リスト
    Friend WithEvents clmItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCopy As FZ_CustomControl.ImageButton                        '  　　　  コピー
    Friend WithEvents btnPaste As FZ_CustomControl.ImageButton                        '        貼り付け
    Friend WithEvents btnClear As FZ_CustomControl.ImageButton                        '        クリア

    'F-01
    Friend WithEvents lblF1 As FZ_CustomControl.LabelEx
    Friend WithEvents clbF1 As FZ_CustomControl.CalculationBox

    'F-04
    Friend WithEvents txtValF4 As FZ_CustomControl.LabelEx
    Friend WithEvents lblF4 As FZ_CustomControl.LabelEx
    Friend WithEvents clbF4 As FZ_CustomControl.CalculationBox

    'F-03
    Friend WithEvents txtValF3 As FZ_CustomControl.LabelEx
    Friend WithEvents lblF3 As FZ_CustomControl.LabelEx
    Friend WithEvents clbF3 As FZ_CustomControl.CalculationBox

    'F-02
    Friend WithEvents txtValF2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblF2 As FZ_CustomControl.LabelEx
    Friend WithEvents clbF2 As FZ_CustomControl.CalculationBox

    'F-01(情報)
    Friend WithEvents txtValF1 As FZ_CustomControl.LabelEx

    Friend WithEvents displaySetF As FZ_CustomControl.DisplaySet                     '       外見設定
    Friend WithEvents btnPanelFCancel As FZ_CustomControl.ImageButton                 '       キャンセル
    Friend WithEvents btnPanelFOK As FZ_CustomControl.ImageButton                     '       OK
    Friend WithEvents btnPanelFTitle As FZ_CustomControl.ImageButton                  '       タイトル表示
    Friend WithEvents btnPanelFEdit As FZ_CustomControl.ImageButton                   '       編集
    Friend WithEvents pnlFigSetting As FZ_CustomControl.GroupPanel                    '       表示設定グループ
    Friend WithEvents pnlFigEdit As FZ_CustomControl.GroupPanel                       '       編集グループ
    Friend WithEvents pnlFigCursor As FZ_CustomControl.GroupPanel                     '       カーソル座標グループ
    Friend WithEvents LabelEx13 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx14 As FZ_CustomControl.LabelEx
    Friend WithEvents rbCalculateF As FZ_CustomControl.RadioButtonEx                  '　　　 値
    Friend WithEvents rbNumericF As FZ_CustomControl.RadioButtonEx                    '　　　 数値
    Friend WithEvents figsetSetting As FZ_CustomControl.FigureSetControl              '　　　 レイアウト編集
    Friend WithEvents stsCursor As FZ_CustomControl.StandardSet                      '       表示座標

    'F-06
    Friend WithEvents txtValF6 As FZ_CustomControl.LabelEx
    Friend WithEvents lblF6 As FZ_CustomControl.LabelEx
    Friend WithEvents clbF6 As FZ_CustomControl.CalculationBox

    'F-05
    Friend WithEvents txtValF5 As FZ_CustomControl.LabelEx
    Friend WithEvents lblF5 As FZ_CustomControl.LabelEx
    Friend WithEvents clbF5 As FZ_CustomControl.CalculationBox

    'TEXT
    Friend WithEvents pnlText As FZ_CustomControl.GroupPanel                       'TEXTグループ
    Friend WithEvents rbCalculate As FZ_CustomControl.RadioButtonEx                   '     値
    Friend WithEvents rbNumeric As FZ_CustomControl.RadioButtonEx                     '     数値
    Friend WithEvents btnPanelSTitle As FZ_CustomControl.ImageButton                  '       タイトル表示
    Friend WithEvents btnPanelSCancel As FZ_CustomControl.ImageButton                 '       キャンセル
    Friend WithEvents btnPanelSOK As FZ_CustomControl.ImageButton                     '       OK
    Friend WithEvents txtValTY As FZ_CustomControl.LabelEx
    Friend WithEvents clbT2 As FZ_CustomControl.CalculationBox
    Friend WithEvents txtValTX As FZ_CustomControl.LabelEx
    Friend WithEvents lblTxtPosX As FZ_CustomControl.LabelEx
    Friend WithEvents clbT1 As FZ_CustomControl.CalculationBox
    Friend WithEvents LabelEx12 As FZ_CustomControl.LabelEx
    Friend WithEvents skString As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblS01 As FZ_CustomControl.LabelEx
    Friend WithEvents stsPosition As FZ_CustomControl.StandardSet
    Friend WithEvents clbValue As FZ_CustomControl.CalculationBox
    Friend WithEvents skStringNG As FZ_CustomControl.SoftKeyboard
    Friend WithEvents skStringOK As FZ_CustomControl.SoftKeyboard
    Friend WithEvents lblS04 As FZ_CustomControl.LabelEx
End Class

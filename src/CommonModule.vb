''' <summary>
''' The values shared by the main menu, the seven editors and the graph windows. The editors'
''' analysis() copies their fields into these before each generate, plot or time estimate.
''' </summary>
Module CommonModule

    '画面と設定
    Public English As Boolean               '英語表示
    Public LangButton As Boolean            '言語ボタン表示
    Public Curdr As String                  'アプリケーションフォルダー
    Public UseEditor As String              'テキストエディター
    Public FastX As Integer                 '早送り速度 mm/min
    Public FastY As Integer
    Public FastZ As Integer
    Public G00Hosei As Double               '早送り時間の補正係数
    Public G01Hosei As Double               '切削時間の補正係数

    '起動中の編集画面
    Public RadiusFlag As Boolean
    Public BallFlag As Boolean
    Public UslotFlag As Boolean
    Public InRadiusFlag As Boolean
    Public InBallFlag As Boolean
    Public In2RadiusFlag As Boolean
    Public In2BallFlag As Boolean

    '工具と切削条件
    Public CutterD As Double                '工具径
    Public CutR2 As Double                  '工具半径
    Public CutterR As Double                '工具半径＋残し量
    Public NokosiRyo As Double              '残し量
    Public Corner As Double                 '工具コーナーＲ
    Public CornerRad As Double              '製品コーナーＲ
    Public Acorner As Double
    Public LengX As Double                  'Ｒ面長さ
    Public XHaba As Double
    Public Depth As Double
    Public CentZ As Double
    Public RR As Double
    Public RapidZ As Double                 '早送り高さ
    Public RapidXplus As Double             'Ｘ軸逃がし量
    Public Feed As Integer                  '送り速度
    Public Speed As Integer                 '回転数
    Public FeedD As Integer
    Public StartY As Double                 'Y軸開始座標
    Public EndY As Double                   'Y軸終了座標
    Public Xkirikomi As Double              '標準切削幅
    Public XMaxkiri As Double               '最大切削幅
    Public Zkirikomi As Double              'Z切込量、ボールでは面ピッチ
    Public Rpitch As Double
    Public way As Integer                   '1:片方向 2:往復
    Public G92 As Integer                   '1:G92 0:G00
    Public Rhosei As Integer                '1:R補正あり
    Public all As Integer                   '1:全パス 0:外形
    Public pai As Double
    Public AngR As Double                   '分割角度
    Public SinG As Double
    Public CosG As Double
    Public nx As Integer                    '分割数
    Public Kozai As Box                     '素材の外形

    'マルチパス DLL用 (3:早送り高さ)
    Public Pmd(10) As Double

End Module

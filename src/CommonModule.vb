Imports System.Text.RegularExpressions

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

    '加工時間 (分)  GetNcTimeが求め、FormNcTimeが表示する
    Public NcRapidTime As Double            '早送り
    Public NcCutTime As Double              '切削
    Public NcTotalTime As Double            '合計

    ''' <summary>One G00 (Rapid) or G01 move of an NC file, with the modal feed F in mm/min.</summary>
    Public Class NcMove
        Public Rapid As Boolean
        Public X1, Y1, Z1, X2, Y2, Z2 As Double
        Public F As Double
    End Class

    ''' <summary>
    ''' Reads an NC file of the editors' dialect: absolute G00/G01 moves (modal, G00 at the start),
    ''' G90, G92 (sets the position), F (modal), S and M; "%" lines and (...) comments are passed
    ''' over. The tool starts at X0 Y0 and startZ, or, when startZ is Nothing, at the first Z of
    ''' the file (that of the G92 or G00 header). Any other word throws.
    ''' </summary>
    Public Function ReadNcMoves(ByVal path As String, ByVal startZ As Double?) As List(Of NcMove)
        Dim moves As New List(Of NcMove)
        Dim x, y As Double
        Dim z As Double? = startZ
        Dim g As Integer = 0
        Dim f As Double = 0
        Dim word As New Regex("\G([A-Z])([-+]?[0-9.,]+)")

        For Each blk As String In System.IO.File.ReadAllLines(path)
            blk = Regex.Replace(blk, "\([^)]*\)", "").Trim()
            If blk = "" Or blk = "%" Then Continue For

            Dim tx As Double? = Nothing, ty As Double? = Nothing, tz As Double? = Nothing
            Dim setPos As Boolean = False
            Dim pos As Integer = 0
            Do While pos < blk.Length
                Dim m = word.Match(blk, pos)
                If Not m.Success Then Throw New FormatException(blk)
                pos += m.Length
                Dim v As Double = CDbl(m.Groups(2).Value)
                Select Case m.Groups(1).Value
                    Case "G"
                        Select Case v
                            Case 0, 1 : g = CInt(v)
                            Case 92 : setPos = True
                            Case 90
                            Case Else : Throw New FormatException(blk)
                        End Select
                    Case "X" : tx = v
                    Case "Y" : ty = v
                    Case "Z" : tz = v
                    Case "F" : f = v
                    Case "S", "M"
                    Case Else : Throw New FormatException(blk)
                End Select
            Loop

            If Not z.HasValue Then z = tz
            If setPos Then
                x = If(tx, x) : y = If(ty, y) : z = If(tz, z)
            ElseIf tx.HasValue Or ty.HasValue Or tz.HasValue Then
                Dim mv As New NcMove With {.Rapid = (g = 0), .F = f,
                    .X1 = x, .Y1 = y, .Z1 = z.GetValueOrDefault(), .X2 = If(tx, x), .Y2 = If(ty, y), .Z2 = If(tz, z.GetValueOrDefault())}
                moves.Add(mv)
                x = mv.X2 : y = mv.Y2 : z = mv.Z2
            End If
        Next
        Return moves
    End Function

    ''' <summary>
    ''' Estimates the machining time of an NC file, starting at X0 Y0 Z = Pmd(3), into NcRapidTime,
    ''' NcCutTime and NcTotalTime (minutes). A G00 move takes the longest of its axes at FastX,
    ''' FastY, FastZ (mm/min) times G00Hosei; a G01 move its length over F times G01Hosei.
    ''' Returns 1 on any error, a zero rate or F included, 0 otherwise.
    ''' </summary>
    Public Function GetNcTime(ByVal path As String) As Integer
        Try
            If FastX <= 0 Or FastY <= 0 Or FastZ <= 0 Then Return 1
            Dim rapid As Double = 0, cut As Double = 0
            For Each m As NcMove In ReadNcMoves(path, Pmd(3))
                If m.Rapid Then
                    rapid += Math.Max(Math.Abs(m.X2 - m.X1) / FastX, Math.Max(Math.Abs(m.Y2 - m.Y1) / FastY, Math.Abs(m.Z2 - m.Z1) / FastZ))
                Else
                    If m.F <= 0 Then Return 1
                    cut += Math.Sqrt((m.X2 - m.X1) ^ 2 + (m.Y2 - m.Y1) ^ 2 + (m.Z2 - m.Z1) ^ 2) / m.F
                End If
            Next
            NcRapidTime = rapid * G00Hosei
            NcCutTime = cut * G01Hosei
            NcTotalTime = NcRapidTime + NcCutTime
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

End Module

' FarPoint Spread for Windows Forms のセル型（数値・テキスト・マスク）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' セル型は表示文字列（Cell.Text）と、ユーザーが打った文字から値への変換を決める。
Namespace FarPoint.Win.Spread.CellType

    ' 既定は AllIME（文字の制限なし）。Numeric は数字だけ受け付ける。
    Public Enum CharacterSet
        AllIME
        Numeric
    End Enum

    ''' <summary>
    ''' セル型の共通の親。セル型の無いセル（標準）もこれで扱う。
    ''' </summary>
    Public Class BaseCellType
        Friend Shared ReadOnly objStandard As New BaseCellType

        Friend Sub New()
        End Sub

        '表示する文字列
        Friend Overridable Function fnText(ByVal value As Object) As String
            Return Convert.ToString(value)
        End Function

        '打たれた文字を値にする。受け付けないときは False
        Friend Overridable Function fnParse(ByVal text As String, ByRef value As Object) As Boolean
            value = If(text = "", Nothing, text)
            Return True
        End Function

        Friend Overridable Function fnMaxLength() As Integer
            Return 32767
        End Function

        Friend Overridable Function fnNumericOnly() As Boolean
            Return False
        End Function
    End Class

    Public Class NumberCellType
        Inherits BaseCellType

        Public Property DecimalPlaces As Integer
        Public Property MaximumValue As Double = Double.MaxValue
        Public Property MinimumValue As Double = Double.MinValue
        Public Property Separator As String = ","
        Public Property ShowSeparator As Boolean

        Public Sub New()
        End Sub

        '数値は小数桁と桁区切りで表示する。例: 1234567 → "1,234,567"
        Friend Overrides Function fnText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Return Convert.ToString(value)
            Dim sFormat As String = If(ShowSeparator, "#,##0", "0")
            If DecimalPlaces > 0 Then sFormat = sFormat & "." & New String("0"c, DecimalPlaces)
            Dim objNfi As New Globalization.NumberFormatInfo With {.NumberGroupSeparator = Separator}
            Return CDbl(value).ToString(sFormat, objNfi)
        End Function

        '打った数値は Double になる。空なら Nothing、数値でないか範囲外なら受け付けない
        Friend Overrides Function fnParse(ByVal text As String, ByRef value As Object) As Boolean
            If Trim(text) = "" Then
                value = Nothing
                Return True
            End If
            If Not IsNumeric(text) Then Return False
            Dim dValue As Double = Math.Round(CDbl(text), DecimalPlaces)
            If dValue < MinimumValue OrElse dValue > MaximumValue Then Return False
            value = dValue
            Return True
        End Function
    End Class

    Public Class TextCellType
        Inherits BaseCellType

        Public Property CharacterSet As CharacterSet
        Public Property MaxLength As Integer = 255

        Public Sub New()
        End Sub

        Friend Overrides Function fnMaxLength() As Integer
            Return MaxLength
        End Function

        Friend Overrides Function fnNumericOnly() As Boolean
            Return CharacterSet = CharacterSet.Numeric
        End Function
    End Class

    Public Class MaskCellType
        Inherits BaseCellType

        Public Property Mask As String = ""

        Public Sub New()
        End Sub

        ' マスクの # に値の文字を順に入れ、足りない所は "_" にする。
        ' 値の中のマスクの区切り文字（"/" など）は読み飛ばす。例: "##/##" で "0415" と "04/15" → "04/15"、"41" → "41/__"
        Friend Overrides Function fnText(ByVal value As Object) As String
            Dim sValue As String = Convert.ToString(value)
            If sValue = "" Then Return ""
            Dim sChars As String = ""
            For Each c As Char In sValue
                If Mask.Replace("#", "").IndexOf(c) < 0 Then sChars = sChars & c
            Next
            Dim sText As String = ""
            Dim idx As Integer = 0
            For Each m As Char In Mask
                If m = "#"c Then
                    sText = sText & If(idx < sChars.Length, sChars(idx), "_"c)
                    idx = idx + 1
                Else
                    sText = sText & m
                End If
            Next
            Return sText
        End Function

        Friend Overrides Function fnMaxLength() As Integer
            Return Mask.Length
        End Function
    End Class

End Namespace

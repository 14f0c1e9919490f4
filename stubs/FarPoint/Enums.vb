' FarPoint Spread for Windows Forms の列挙型（配置・見出し・操作モード・スクロールバー・表示位置・参照形式）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。値はコードが使うものだけ。
Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        Center
    End Enum

    Public Enum HeaderAutoText
        Blank
    End Enum

    ' Normal は既定値（編集できる）。ReadOnly はシート全体を読み取り専用にする。
    Public Enum OperationMode
        Normal
        [ReadOnly]
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
    End Enum

    Public Enum VerticalPosition
        Center
    End Enum

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

End Namespace

Namespace FarPoint.Win.SuperEdit

    ' Imports FarPoint.Win.SuperEdit のためだけに名前空間を置く（型が一つも無いと警告 BC40056 になる）。
    Public NotInheritable Class SuperEditNamespace
        Private Sub New()
        End Sub
    End Class

End Namespace

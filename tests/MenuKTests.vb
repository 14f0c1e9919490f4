'メニュー（MenuK_6.exe）
Public Class MenuKTests

    Private Shared Function Pixel(img As Image) As Color
        Return CType(img, Bitmap).GetPixel(5, 5)
    End Function

    <Fact>
    Public Sub メニューが開きボタンの画像が押下と解放で切り替わる()
        OnUiThread(
            Sub()
                Dim frm = DefaultForm(GetType(MenuK.frmMenuK).Assembly, "frmMenuK")
                ShowForm(frm)
                Assert.Equal("青色会計ソフトVer6.0", frm.Text)
                Dim il1 = CType(Field(frm, "ImageList1"), ImageList)
                Dim il2 = CType(Field(frm, "ImageList2"), ImageList)
                Assert.Equal(12, il1.Images.Count)

                Dim down As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
                Dim cases = {("cmdSiwake", 3, 0), ("cmdUrikakecyou", 4, 1), ("cmdDataFukkyuu", 8, 9), ("cmdHojyoSettei", 5, 2)}
                For Each c In cases
                    Dim btn = CType(Field(frm, c.Item1), Button)
                    Raise(btn, "OnMouseDown", down)
                    Assert.Equal(Pixel(il1.Images(c.Item2)), Pixel(btn.Image))
                    Raise(btn, "OnMouseUp", down)
                    Assert.Equal(Pixel(il1.Images(c.Item3)), Pixel(btn.Image))
                Next
                Dim cmdEnd = CType(Field(frm, "cmdEnd"), Button)
                Raise(cmdEnd, "OnMouseDown", down)
                Assert.Equal(Pixel(il2.Images(1)), Pixel(cmdEnd.Image))
                frm.Dispose()
            End Sub)
    End Sub

End Class

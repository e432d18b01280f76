Partial Class frmAddtInfoRegToBalSht
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddtInfoRegToBalSht))
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder6 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder7 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder8 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder9 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder10 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprShareHolding_Sheet1.Cells.Get(26, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(26, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(26, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(26, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(26, 9).Border = LineBorder1
        Me.sprShareHolding_Sheet1.Cells.Get(26, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(26, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(26, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(26, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(27, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(27, 0).CellType = TextCellType1
        Me.sprShareHolding_Sheet1.Cells.Get(27, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(27, 0).Value = "Percentage of shares held by others"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 1).Border = LineBorder2
        Me.sprShareHolding_Sheet1.Cells.Get(27, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(27, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(27, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(27, 4).Border = LineBorder3
        Me.sprShareHolding_Sheet1.Cells.Get(27, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(27, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(27, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(27, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(27, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(27, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(27, 9).Border = LineBorder4
        Me.sprShareHolding_Sheet1.Cells.Get(27, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(27, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(27, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(28, 0).CellType = TextCellType2
        Me.sprShareHolding_Sheet1.Cells.Get(28, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(28, 0).Value = "Total number of shares"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 1).Border = LineBorder5
        Me.sprShareHolding_Sheet1.Cells.Get(28, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(28, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(28, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 2).Formula = "R[-28]C+R[-26]C+R[-24]C+R[-22]C+R[-20]C+R[-18]C+R[-16]C+R[-14]C+R[-12]C+R[-10]C+R[" & _
            "-8]C+R[-6]C+R[-4]C+R[-2]C"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 2).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(28, 2).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(28, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 3).Formula = "R[-28]C+R[-26]C+R[-24]C+R[-22]C+R[-20]C+R[-18]C+R[-16]C+R[-14]C+R[-12]C+R[-10]C+R[" & _
            "-8]C+R[-6]C+R[-4]C+R[-2]C"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 3).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(28, 3).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 4).Border = LineBorder6
        Me.sprShareHolding_Sheet1.Cells.Get(28, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(28, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 5).Formula = "R[-28]C+R[-26]C+R[-24]C+R[-22]C+R[-20]C+R[-18]C+R[-16]C+R[-14]C+R[-12]C+R[-10]C+R[" & _
            "-8]C+R[-6]C+R[-4]C+R[-2]C"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 5).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(28, 5).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(28, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 6).Formula = "R[-28]C+R[-26]C+R[-24]C+R[-22]C+R[-20]C+R[-18]C+R[-16]C+R[-14]C+R[-12]C+R[-10]C+R[" & _
            "-8]C+R[-6]C+R[-4]C+R[-2]C"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 6).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(28, 6).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(28, 9).Border = LineBorder7
        Me.sprShareHolding_Sheet1.Cells.Get(28, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(28, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(28, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(29, 0).CellType = TextCellType3
        Me.sprShareHolding_Sheet1.Cells.Get(29, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(29, 0).Value = "Total of percentage shares"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 1).Border = LineBorder8
        Me.sprShareHolding_Sheet1.Cells.Get(29, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(29, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(29, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 2).Formula = "R[-28]C+R[-26]C+R[-24]C+R[-22]C+R[-20]C+R[-18]C+R[-16]C+R[-14]C+R[-12]C+R[-10]C+R[" & _
            "-8]C+R[-6]C+R[-4]C+R[-2]C"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 2).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(29, 2).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(29, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 3).Formula = "R[-28]C+R[-26]C+R[-24]C+R[-22]C+R[-20]C+R[-18]C+R[-16]C+R[-14]C+R[-12]C+R[-10]C+R[" & _
            "-8]C+R[-6]C+R[-4]C+R[-2]C"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 3).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(29, 3).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 4).Border = LineBorder9
        Me.sprShareHolding_Sheet1.Cells.Get(29, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(29, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 5).Formula = "R[-28]C+R[-26]C+R[-24]C+R[-22]C+R[-20]C+R[-18]C+R[-16]C+R[-14]C+R[-12]C+R[-10]C+R[" & _
            "-8]C+R[-6]C+R[-4]C+R[-2]C"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 5).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(29, 5).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(29, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 6).Formula = "R[-28]C+R[-26]C+R[-24]C+R[-22]C+R[-20]C+R[-18]C+R[-16]C+R[-14]C+R[-12]C+R[-10]C+R[" & _
            "-8]C+R[-6]C+R[-4]C+R[-2]C"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 6).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(29, 6).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(29, 9).Border = LineBorder10
        Me.sprShareHolding_Sheet1.Cells.Get(29, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(29, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(29, 9).Value = 0
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 10
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Details of shareholding pattern of promoters and public [Table]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(1, 1).ColumnSpan = 3
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "    Promoters [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(1, 4).ColumnSpan = 3
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Public shareholding [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(1, 7).ColumnSpan = 3
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Shareholding pattern of promoters and public [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(1, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 0).Value = "Line Items"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 1).Value = "Classification based on nationality or origin [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 2).Value = "Indian [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 3).Value = "Foreign [Member"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 4).Value = "Classification based on nationality or origin [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 5).Value = "Indian [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 6).Value = "Foreign [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 7).Value = "Classification based on nationality or origin [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 8).Value = "Indian [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.Cells.Get(2, 9).Value = "Foreign [Member]"
        Me.sprShareHolding_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprShareHolding_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        Me.sprShareHolding_Sheet1.ColumnHeader.Rows.Get(1).Height = 21.0!
        Me.sprShareHolding_Sheet1.ColumnHeader.Rows.Get(2).Height = 35.0!
        Me.sprShareHolding_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprShareHolding_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprShareHolding_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprShareHolding_Sheet1.Columns.Get(0).Label = "Line Items"
        Me.sprShareHolding_Sheet1.Columns.Get(0).Locked = True
        Me.sprShareHolding_Sheet1.Columns.Get(0).Tag = ""
        Me.sprShareHolding_Sheet1.Columns.Get(0).Width = 359.0!
        Me.sprShareHolding_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprShareHolding_Sheet1.Columns.Get(1).Label = "Classification based on nationality or origin [Member]"
        Me.sprShareHolding_Sheet1.Columns.Get(1).Locked = True
        Me.sprShareHolding_Sheet1.Columns.Get(1).Tag = "PromotersMember"
        Me.sprShareHolding_Sheet1.Columns.Get(1).Width = 154.0!
        TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType5.MaxLength = 15
        Me.sprShareHolding_Sheet1.Columns.Get(2).CellType = TextCellType5
        Me.sprShareHolding_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Columns.Get(2).Label = "Indian [Member]"
        Me.sprShareHolding_Sheet1.Columns.Get(2).Tag = "IndianMember"
        Me.sprShareHolding_Sheet1.Columns.Get(2).Width = 61.0!
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprShareHolding_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprShareHolding_Sheet1.Columns.Get(3).Label = "Foreign [Member"
        Me.sprShareHolding_Sheet1.Columns.Get(3).Tag = "ForeignMember"
        Me.sprShareHolding_Sheet1.Columns.Get(3).Width = 62.0!
        Me.sprShareHolding_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999.99R
        Me.sprShareHolding_Sheet1.Columns.Get(4).CellType = NumberCellType2
        Me.sprShareHolding_Sheet1.Columns.Get(4).Label = "Classification based on nationality or origin [Member]"
        Me.sprShareHolding_Sheet1.Columns.Get(4).Locked = True
        Me.sprShareHolding_Sheet1.Columns.Get(4).Tag = "PublicShareholdingMember"
        Me.sprShareHolding_Sheet1.Columns.Get(4).Width = 151.0!
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999.99R
        Me.sprShareHolding_Sheet1.Columns.Get(5).CellType = NumberCellType3
        Me.sprShareHolding_Sheet1.Columns.Get(5).Label = "Indian [Member]"
        Me.sprShareHolding_Sheet1.Columns.Get(5).Tag = "IndianMember"
        Me.sprShareHolding_Sheet1.Columns.Get(5).Width = 65.0!
        Me.sprShareHolding_Sheet1.Columns.Get(6).Label = "Foreign [Member]"
        Me.sprShareHolding_Sheet1.Columns.Get(6).Tag = "ForeignMember"
        Me.sprShareHolding_Sheet1.Columns.Get(6).Width = 71.0!
        Me.sprShareHolding_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Columns.Get(7).CellType = NumberCellType4
        Me.sprShareHolding_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Columns.Get(7).Label = "Classification based on nationality or origin [Member]"
        Me.sprShareHolding_Sheet1.Columns.Get(7).Locked = True
        Me.sprShareHolding_Sheet1.Columns.Get(7).Tag = "ShareholdingPatternOfPromotersAndPublicMember"
        Me.sprShareHolding_Sheet1.Columns.Get(7).Visible = False
        Me.sprShareHolding_Sheet1.Columns.Get(7).Width = 80.0!
        Me.sprShareHolding_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprShareHolding_Sheet1.Columns.Get(8).CellType = NumberCellType5
        Me.sprShareHolding_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Columns.Get(8).Label = "Indian [Member]"
        Me.sprShareHolding_Sheet1.Columns.Get(8).Locked = True
        Me.sprShareHolding_Sheet1.Columns.Get(8).Tag = "IndianMember"
        Me.sprShareHolding_Sheet1.Columns.Get(8).Visible = False
        Me.sprShareHolding_Sheet1.Columns.Get(8).Width = 81.0!
        Me.sprShareHolding_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999.99R
        Me.sprShareHolding_Sheet1.Columns.Get(9).CellType = NumberCellType6
        Me.sprShareHolding_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Columns.Get(9).Label = "Foreign [Member]"
        Me.sprShareHolding_Sheet1.Columns.Get(9).Locked = True
        Me.sprShareHolding_Sheet1.Columns.Get(9).Tag = "ForeignMember"
        Me.sprShareHolding_Sheet1.Columns.Get(9).Visible = False
        Me.sprShareHolding_Sheet1.Columns.Get(9).Width = 83.0!
        Me.sprShareHolding_Sheet1.FrozenColumnCount = 1
        Me.sprShareHolding_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.DimGray)
        CType(Me.sprShareHolding_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprShareHolding_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(0).CellType = NumberCellType7
        Me.sprShareHolding_Sheet1.Rows.Get(0).Tag = "NumberOfSharesHeldByIndian"
        NumberCellType8.DecimalPlaces = 4
        NumberCellType8.MaximumValue = 999999999.0R
        NumberCellType8.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(1).CellType = NumberCellType8
        Me.sprShareHolding_Sheet1.Rows.Get(1).Tag = "PercentageOfSharesHeldByIndian"
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(2).CellType = NumberCellType9
        Me.sprShareHolding_Sheet1.Rows.Get(2).Tag = "NumberOfSharesHeldByNonResidentIndian"
        NumberCellType10.DecimalPlaces = 4
        NumberCellType10.MaximumValue = 999999999.0R
        NumberCellType10.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(3).CellType = NumberCellType10
        Me.sprShareHolding_Sheet1.Rows.Get(3).Tag = "PercentageOfSharesHeldByNonResidentIndian"
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(4).CellType = NumberCellType11
        Me.sprShareHolding_Sheet1.Rows.Get(4).Tag = "NumberOfSharesHeldByForeignNationalOtherThanNonResidentIndian"
        NumberCellType12.DecimalPlaces = 4
        NumberCellType12.MaximumValue = 999999999.0R
        NumberCellType12.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(5).CellType = NumberCellType12
        Me.sprShareHolding_Sheet1.Rows.Get(5).Tag = "PercentageOfSharesHeldByForeignNationalOtherThanNonResidentIndian"
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(6).CellType = NumberCellType13
        Me.sprShareHolding_Sheet1.Rows.Get(6).Tag = "NumberOfSharesHeldByCentralGovernment"
        NumberCellType14.DecimalPlaces = 4
        NumberCellType14.MaximumValue = 999999999.0R
        NumberCellType14.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(7).CellType = NumberCellType14
        Me.sprShareHolding_Sheet1.Rows.Get(7).Tag = "PercentageOfSharesHeldByCentralGovernment"
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(8).CellType = NumberCellType15
        Me.sprShareHolding_Sheet1.Rows.Get(8).Tag = "NumberOfSharesHeldByStateGovernment"
        NumberCellType16.DecimalPlaces = 4
        NumberCellType16.MaximumValue = 999999999.0R
        NumberCellType16.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(9).CellType = NumberCellType16
        Me.sprShareHolding_Sheet1.Rows.Get(9).Tag = "PercentageOfSharesHeldByStateGovernment"
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(10).CellType = NumberCellType17
        Me.sprShareHolding_Sheet1.Rows.Get(10).Tag = "NumberOfSharesHeldByGovernmentCompanies"
        NumberCellType18.DecimalPlaces = 4
        NumberCellType18.MaximumValue = 999999999.0R
        NumberCellType18.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(11).CellType = NumberCellType18
        Me.sprShareHolding_Sheet1.Rows.Get(11).Tag = "PercentageOfSharesHeldByGovernmentCompanies"
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(12).CellType = NumberCellType19
        Me.sprShareHolding_Sheet1.Rows.Get(12).Tag = "NumberOfSharesHeldByInsuranceCompanies"
        NumberCellType20.DecimalPlaces = 4
        NumberCellType20.MaximumValue = 999999999.0R
        NumberCellType20.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(13).CellType = NumberCellType20
        Me.sprShareHolding_Sheet1.Rows.Get(13).Tag = "PercentageOfSharesHeldByInsuranceCompanies"
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(14).CellType = NumberCellType21
        Me.sprShareHolding_Sheet1.Rows.Get(14).Tag = "NumberOfSharesHeldByBanks"
        NumberCellType22.DecimalPlaces = 4
        NumberCellType22.MaximumValue = 999999999.0R
        NumberCellType22.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(15).CellType = NumberCellType22
        Me.sprShareHolding_Sheet1.Rows.Get(15).Tag = "PercentageOfSharesHeldByBanks"
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(16).CellType = NumberCellType23
        Me.sprShareHolding_Sheet1.Rows.Get(16).Tag = "NumberOfSharesHeldByFinancialInstitutions"
        NumberCellType24.DecimalPlaces = 4
        NumberCellType24.MaximumValue = 999999999.0R
        NumberCellType24.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(17).CellType = NumberCellType24
        Me.sprShareHolding_Sheet1.Rows.Get(17).Tag = "PercentageOfSharesHeldByFinancialInstitutions"
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(18).CellType = NumberCellType25
        Me.sprShareHolding_Sheet1.Rows.Get(18).Tag = "NumberOfSharesHeldByForeignInstitutionalInvestors"
        NumberCellType26.DecimalPlaces = 4
        NumberCellType26.MaximumValue = 999999999.0R
        NumberCellType26.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(19).CellType = NumberCellType26
        Me.sprShareHolding_Sheet1.Rows.Get(19).Tag = "PercentageOfSharesHeldByForeignInstitutionalInvestors"
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(20).CellType = NumberCellType27
        Me.sprShareHolding_Sheet1.Rows.Get(20).Tag = "NumberOfSharesHeldByMutualFunds"
        NumberCellType28.DecimalPlaces = 4
        NumberCellType28.MaximumValue = 999999999.0R
        NumberCellType28.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(21).CellType = NumberCellType28
        Me.sprShareHolding_Sheet1.Rows.Get(21).Tag = "PercentageOfSharesHeldByMutualFunds"
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(22).CellType = NumberCellType29
        Me.sprShareHolding_Sheet1.Rows.Get(22).Tag = "NumberOfSharesHeldByVentureCapital"
        NumberCellType30.DecimalPlaces = 4
        NumberCellType30.MaximumValue = 999999999.0R
        NumberCellType30.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(23).CellType = NumberCellType30
        Me.sprShareHolding_Sheet1.Rows.Get(23).Tag = "PercentageOfSharesHeldByVentureCapital"
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(24).CellType = NumberCellType31
        Me.sprShareHolding_Sheet1.Rows.Get(24).Tag = "NumberOfSharesHeldByBodyCorporate"
        NumberCellType32.DecimalPlaces = 4
        NumberCellType32.MaximumValue = 999999999.0R
        NumberCellType32.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(25).CellType = NumberCellType32
        Me.sprShareHolding_Sheet1.Rows.Get(25).Tag = "PercentageOfSharesHeldByBodyCorporate"
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(26).CellType = NumberCellType33
        Me.sprShareHolding_Sheet1.Rows.Get(26).Tag = "NumberOfSharesHeldByOthers"
        NumberCellType34.DecimalPlaces = 4
        NumberCellType34.MaximumValue = 999999999.0R
        NumberCellType34.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(27).CellType = NumberCellType34
        Me.sprShareHolding_Sheet1.Rows.Get(27).Tag = "PercentageOfSharesHeldByOthers"
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = -9999999999999.0R
        Me.sprShareHolding_Sheet1.Rows.Get(28).CellType = NumberCellType35
        Me.sprShareHolding_Sheet1.Rows.Get(28).Tag = "NumberOfShares"
        NumberCellType36.DecimalPlaces = 4
        NumberCellType36.MaximumValue = 999999999.0R
        NumberCellType36.MinimumValue = 0R
        Me.sprShareHolding_Sheet1.Rows.Get(29).CellType = NumberCellType36
        Me.sprShareHolding_Sheet1.Rows.Get(29).Tag = "PercentageOfShares"
        Me.sprShareHolding_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprShareHolding_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.DimGray)
        Me.sprShareHolding_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprShareHolding_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprShareHolding.SetViewportLeftColumn(0, 0, 1)
        Me.sprShareHolding.SetActiveViewport(0, 0, -1)
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(235, 3)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 114
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        Me.btnValidateData.Visible = False
        '
        'grpShareHolding
        '
        Me.grpShareHolding.Controls.Add(Me.btnCloseShareHolding)
        Me.grpShareHolding.Controls.Add(Me.btnDeleteShareHolding)
        Me.grpShareHolding.Controls.Add(Me.btnPreviewShareHolding)
        Me.grpShareHolding.Controls.Add(Me.btnSaveShareHolding)
        Me.grpShareHolding.Controls.Add(Me.lblFYShareHolder)
        Me.grpShareHolding.Controls.Add(Me.Label2)
        Me.grpShareHolding.Controls.Add(Me.sprShareHolding)
        Me.grpShareHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpShareHolding.ForeColor = System.Drawing.Color.Maroon
        Me.grpShareHolding.Location = New System.Drawing.Point(806, 608)
        Me.grpShareHolding.Name = "grpShareHolding"
        Me.grpShareHolding.Size = New System.Drawing.Size(202, 22)
        Me.grpShareHolding.TabIndex = 115
        Me.grpShareHolding.TabStop = False
        Me.grpShareHolding.Text = "Details of shareholding pattern of promoters and public"
        Me.grpShareHolding.Visible = False
        '
        'btnCloseShareHolding
        '
        Me.btnCloseShareHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseShareHolding.ForeColor = System.Drawing.Color.Black
        Me.btnCloseShareHolding.Location = New System.Drawing.Point(801, 20)
        Me.btnCloseShareHolding.Name = "btnCloseShareHolding"
        Me.btnCloseShareHolding.Size = New System.Drawing.Size(77, 23)
        Me.btnCloseShareHolding.TabIndex = 21
        Me.btnCloseShareHolding.Text = "Close"
        Me.btnCloseShareHolding.UseVisualStyleBackColor = True
        '
        'btnDeleteShareHolding
        '
        Me.btnDeleteShareHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteShareHolding.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteShareHolding.Location = New System.Drawing.Point(718, 20)
        Me.btnDeleteShareHolding.Name = "btnDeleteShareHolding"
        Me.btnDeleteShareHolding.Size = New System.Drawing.Size(77, 23)
        Me.btnDeleteShareHolding.TabIndex = 20
        Me.btnDeleteShareHolding.Text = "Delete"
        Me.btnDeleteShareHolding.UseVisualStyleBackColor = True
        '
        'btnPreviewShareHolding
        '
        Me.btnPreviewShareHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewShareHolding.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewShareHolding.Location = New System.Drawing.Point(608, 20)
        Me.btnPreviewShareHolding.Name = "btnPreviewShareHolding"
        Me.btnPreviewShareHolding.Size = New System.Drawing.Size(105, 23)
        Me.btnPreviewShareHolding.TabIndex = 19
        Me.btnPreviewShareHolding.Text = "Preview/Print"
        Me.btnPreviewShareHolding.UseVisualStyleBackColor = True
        '
        'btnSaveShareHolding
        '
        Me.btnSaveShareHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveShareHolding.ForeColor = System.Drawing.Color.Black
        Me.btnSaveShareHolding.Location = New System.Drawing.Point(525, 19)
        Me.btnSaveShareHolding.Name = "btnSaveShareHolding"
        Me.btnSaveShareHolding.Size = New System.Drawing.Size(77, 23)
        Me.btnSaveShareHolding.TabIndex = 18
        Me.btnSaveShareHolding.Text = "Save"
        Me.btnSaveShareHolding.UseVisualStyleBackColor = True
        '
        'lblFYShareHolder
        '
        Me.lblFYShareHolder.Location = New System.Drawing.Point(117, 20)
        Me.lblFYShareHolder.Name = "lblFYShareHolder"
        Me.lblFYShareHolder.Size = New System.Drawing.Size(88, 13)
        Me.lblFYShareHolder.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Financial Year"
        '
        'frmAddtInfoRegToBalSht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.grpShareHolding)
        Me.Controls.Add(Me.grpMSMED)
        Me.Controls.Add(Me.grpAcquisition)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.sprAdditionalInfoRelBaSheet1)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.lblAddDetailsBalanceSheet)
        Me.Controls.Add(Me.lblstatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddtInfoRegToBalSht"
        Me.Tag = "10"
        Me.Text = "[200700] Notes - Additional Disclosures on Balance Sheet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprAdditionalInfoRelBaSheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprAdditionalInfoRelBaSheet1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMSMED.ResumeLayout(False)
        Me.grpMSMED.PerformLayout()
        CType(Me.sprMSMED, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.sprMSMED_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.grpAcquisition.ResumeLayout(False)
        Me.grpAcquisition.PerformLayout()
        CType(Me.sprAcquisition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAcquisition_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprShareHolding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprShareHolding_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpShareHolding.ResumeLayout(False)
        Me.grpShareHolding.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

Partial Class frmNotesSubClassificationIncomeExpense
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        Dim NumberCellType66 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType67 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType68 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType69 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType70 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType71 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder14 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType73 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder15 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType74 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType75 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType76 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType77 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType78 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType79 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType80 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder16 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType81 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder17 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType82 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType83 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType84 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType85 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType86 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType87 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder18 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType88 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder19 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType89 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType90 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType91 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType92 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType93 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType94 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType95 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType96 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType97 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType98 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType99 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType100 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType101 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType102 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType103 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType104 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType105 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType106 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType107 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType108 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType109 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType110 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType111 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType112 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType113 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType114 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType115 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType116 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType117 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType118 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType119 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType120 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType121 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType122 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType123 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType124 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType125 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType126 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType127 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType128 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType129 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType130 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType131 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType132 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType133 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType134 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder20 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType135 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'NumberCellType66
        '
        NumberCellType66.DecimalPlaces = 2
        NumberCellType66.MaximumValue = 99999999999999.0R
        NumberCellType66.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(54, 1).CellType = NumberCellType66
        Me.sprNotes_Sheet1.Cells.Get(54, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'NumberCellType67
        '
        NumberCellType67.DecimalPlaces = 2
        NumberCellType67.MaximumValue = 99999999999999.0R
        NumberCellType67.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(54, 2).CellType = NumberCellType67
        Me.sprNotes_Sheet1.Cells.Get(54, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(55, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(55, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(55, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(55, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(55, 0).Value = "                   DividendIncomeLongTermInvestments"
        '
        'Sheet1.Cells.Get(55, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(55, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType68.DecimalPlaces = 2
        NumberCellType68.MaximumValue = 99999999999999.0R
        NumberCellType68.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(55, 1).CellType = NumberCellType68
        Me.sprNotes_Sheet1.Cells.Get(55, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(55, 1).Formula = "SUM(R[-4]C:R[-1]C)"
        Me.sprNotes_Sheet1.Cells.Get(55, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(55, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(55, 1).Value = 0.0R
        '
        'Sheet1.Cells.Get(55, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(55, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType69.DecimalPlaces = 2
        NumberCellType69.MaximumValue = 99999999999999.0R
        NumberCellType69.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(55, 2).CellType = NumberCellType69
        Me.sprNotes_Sheet1.Cells.Get(55, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(55, 2).Formula = "SUM(R[-4]C:R[-1]C)"
        Me.sprNotes_Sheet1.Cells.Get(55, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(55, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(55, 2).Value = 0.0R
        '
        'Sheet1.Cells.Get(56, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(56, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(56, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(56, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(56, 0).Value = "               DividendIncome"
        '
        'Sheet1.Cells.Get(56, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(56, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType70.DecimalPlaces = 2
        NumberCellType70.MaximumValue = 99999999999999.0R
        NumberCellType70.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(56, 1).CellType = NumberCellType70
        Me.sprNotes_Sheet1.Cells.Get(56, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(56, 1).Formula = "R[-7]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(56, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(56, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(56, 1).Value = 0.0R
        '
        'Sheet1.Cells.Get(56, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(56, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType71.DecimalPlaces = 2
        NumberCellType71.MaximumValue = 99999999999999.0R
        NumberCellType71.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(56, 2).CellType = NumberCellType71
        Me.sprNotes_Sheet1.Cells.Get(56, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(56, 2).Formula = "R[-7]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(56, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(56, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(56, 2).Value = 0.0R
        '
        'Sheet1.Cells.Get(57, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(57, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(57, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(57, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(57, 0).Value = "          NetGainLossOnSaleOfInvestmentsAbstract"
        '
        'Sheet1.Cells.Get(57, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(57, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(57, 1).Border = LineBorder14
        NumberCellType73.MaximumValue = 9999999999999.99R
        NumberCellType73.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(57, 1).CellType = NumberCellType73
        Me.sprNotes_Sheet1.Cells.Get(57, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(57, 1).TabStop = False
        '
        'Sheet1.Cells.Get(57, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(57, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(57, 2).Border = LineBorder15
        NumberCellType74.MaximumValue = 9999999999999.99R
        NumberCellType74.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(57, 2).CellType = NumberCellType74
        Me.sprNotes_Sheet1.Cells.Get(57, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(57, 2).TabStop = False
        '
        'Sheet1.Cells.Get(58, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(58, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(58, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(58, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(58, 0).Value = "                    NetGainLossOnSaleOfCurrentInvestments"
        '
        'Sheet1.Cells.Get(58, 1)
        '
        NumberCellType75.DecimalPlaces = 2
        NumberCellType75.MaximumValue = 99999999999999.0R
        NumberCellType75.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(58, 1).CellType = NumberCellType75
        Me.sprNotes_Sheet1.Cells.Get(58, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(58, 2)
        '
        NumberCellType76.DecimalPlaces = 2
        NumberCellType76.MaximumValue = 99999999999999.0R
        NumberCellType76.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(58, 2).CellType = NumberCellType76
        Me.sprNotes_Sheet1.Cells.Get(58, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(59, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(59, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(59, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(59, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(59, 0).Value = "                    NetGainLossOnSaleOfLongTermInvestments"
        '
        'Sheet1.Cells.Get(59, 1)
        '
        NumberCellType77.DecimalPlaces = 2
        NumberCellType77.MaximumValue = 99999999999999.0R
        NumberCellType77.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(59, 1).CellType = NumberCellType77
        Me.sprNotes_Sheet1.Cells.Get(59, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(59, 2)
        '
        NumberCellType78.DecimalPlaces = 2
        NumberCellType78.MaximumValue = 99999999999999.0R
        NumberCellType78.MinimumValue = -999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(59, 2).CellType = NumberCellType78
        Me.sprNotes_Sheet1.Cells.Get(59, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(60, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(60, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(60, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(60, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(60, 0).Value = "               NetGainLossOnSaleOfInvestments"
        '
        'Sheet1.Cells.Get(60, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(60, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType79.DecimalPlaces = 2
        NumberCellType79.MaximumValue = 99999999999999.0R
        NumberCellType79.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(60, 1).CellType = NumberCellType79
        Me.sprNotes_Sheet1.Cells.Get(60, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(60, 1).Formula = "R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(60, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(60, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(60, 1).Value = 0.0R
        '
        'Sheet1.Cells.Get(60, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(60, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType80.DecimalPlaces = 2
        NumberCellType80.MaximumValue = 99999999999999.0R
        NumberCellType80.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(60, 2).CellType = NumberCellType80
        Me.sprNotes_Sheet1.Cells.Get(60, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(60, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(60, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(60, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(60, 2).Value = 0.0R
        '
        'Sheet1.Cells.Get(61, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(61, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(61, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(61, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(61, 0).Value = "          RentalIncomeOnInvestmentPropertyAbstract"
        '
        'Sheet1.Cells.Get(61, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(61, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(61, 1).Border = LineBorder16
        NumberCellType81.MaximumValue = 9999999999999.99R
        NumberCellType81.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(61, 1).CellType = NumberCellType81
        Me.sprNotes_Sheet1.Cells.Get(61, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(61, 1).TabStop = False
        '
        'Sheet1.Cells.Get(61, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(61, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(61, 2).Border = LineBorder17
        NumberCellType82.MaximumValue = 9999999999999.99R
        NumberCellType82.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(61, 2).CellType = NumberCellType82
        Me.sprNotes_Sheet1.Cells.Get(61, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(61, 2).TabStop = False
        '
        'Sheet1.Cells.Get(62, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(62, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(62, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(62, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(62, 0).Value = "                    RentalIncomeOnInvestmentPropertyCurrent"
        '
        'Sheet1.Cells.Get(62, 1)
        '
        NumberCellType83.DecimalPlaces = 2
        NumberCellType83.MaximumValue = 99999999999999.0R
        NumberCellType83.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(62, 1).CellType = NumberCellType83
        Me.sprNotes_Sheet1.Cells.Get(62, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(62, 2)
        '
        NumberCellType84.DecimalPlaces = 2
        NumberCellType84.MaximumValue = 99999999999999.0R
        NumberCellType84.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(62, 2).CellType = NumberCellType84
        Me.sprNotes_Sheet1.Cells.Get(62, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(63, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(63, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(63, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(63, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(63, 0).Value = "                    RentalIncomeOnInvestmentPropertyLongTerm"
        '
        'Sheet1.Cells.Get(63, 1)
        '
        NumberCellType85.DecimalPlaces = 2
        NumberCellType85.MaximumValue = 99999999999999.0R
        NumberCellType85.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(63, 1).CellType = NumberCellType85
        Me.sprNotes_Sheet1.Cells.Get(63, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(63, 2)
        '
        NumberCellType86.DecimalPlaces = 2
        NumberCellType86.MaximumValue = 99999999999999.0R
        NumberCellType86.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(63, 2).CellType = NumberCellType86
        Me.sprNotes_Sheet1.Cells.Get(63, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(64, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(64, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(64, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(64, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(64, 0).Value = "               RentalIncomeOnInvestmentProperty"
        '
        'Sheet1.Cells.Get(64, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(64, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType87.DecimalPlaces = 2
        NumberCellType87.MaximumValue = 99999999999999.0R
        NumberCellType87.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(64, 1).CellType = NumberCellType87
        Me.sprNotes_Sheet1.Cells.Get(64, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(64, 1).Formula = "R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(64, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(64, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(64, 1).Value = 0.0R
        '
        'Sheet1.Cells.Get(64, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(64, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType88.DecimalPlaces = 2
        NumberCellType88.MaximumValue = 99999999999999.0R
        NumberCellType88.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(64, 2).CellType = NumberCellType88
        Me.sprNotes_Sheet1.Cells.Get(64, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(64, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(64, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(64, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(64, 2).Value = 0.0R
        '
        'Sheet1.Cells.Get(65, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(65, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(65, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(65, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(65, 0).Value = "          OtherNonoperatingIncomeAbstract"
        '
        'Sheet1.Cells.Get(65, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(65, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(65, 1).Border = LineBorder18
        NumberCellType89.MaximumValue = 9999999999999.99R
        NumberCellType89.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(65, 1).CellType = NumberCellType89
        Me.sprNotes_Sheet1.Cells.Get(65, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(65, 1).TabStop = False
        '
        'Sheet1.Cells.Get(65, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(65, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(65, 2).Border = LineBorder19
        NumberCellType90.MaximumValue = 9999999999999.99R
        NumberCellType90.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(65, 2).CellType = NumberCellType90
        Me.sprNotes_Sheet1.Cells.Get(65, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(65, 2).TabStop = False
        '
        'Sheet1.Cells.Get(66, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(66, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(66, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(66, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(66, 0).Value = "                    NetGainLossOnForeignCurrencyFluctuationsTreatedAsOtherIncome"
        '
        'Sheet1.Cells.Get(66, 1)
        '
        NumberCellType91.DecimalPlaces = 2
        NumberCellType91.MaximumValue = 99999999999999.0R
        NumberCellType91.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(66, 1).CellType = NumberCellType91
        Me.sprNotes_Sheet1.Cells.Get(66, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(66, 2)
        '
        NumberCellType92.DecimalPlaces = 2
        NumberCellType92.MaximumValue = 99999999999999.0R
        NumberCellType92.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(66, 2).CellType = NumberCellType92
        Me.sprNotes_Sheet1.Cells.Get(66, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(67, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(67, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(67, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(67, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(67, 0).Value = "                    SurplusOnDisposalDiscardDemolishmentAndDestructionOfDepreci" & "ableTangibleAsset"
        '
        'Sheet1.Cells.Get(67, 1)
        '
        NumberCellType93.DecimalPlaces = 2
        NumberCellType93.MaximumValue = 99999999999999.0R
        NumberCellType93.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(67, 1).CellType = NumberCellType93
        Me.sprNotes_Sheet1.Cells.Get(67, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(67, 2)
        '
        NumberCellType94.DecimalPlaces = 2
        NumberCellType94.MaximumValue = 99999999999999.0R
        NumberCellType94.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(67, 2).CellType = NumberCellType94
        Me.sprNotes_Sheet1.Cells.Get(67, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(68, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(68, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(68, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(68, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(68, 0).Value = "                    GainOnDisposalOfIntangibleAsset"
        '
        'Sheet1.Cells.Get(68, 1)
        '
        NumberCellType95.DecimalPlaces = 2
        NumberCellType95.MaximumValue = 99999999999999.0R
        NumberCellType95.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(68, 1).CellType = NumberCellType95
        Me.sprNotes_Sheet1.Cells.Get(68, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(68, 2)
        '
        NumberCellType96.DecimalPlaces = 2
        NumberCellType96.MaximumValue = 99999999999999.0R
        NumberCellType96.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(68, 2).CellType = NumberCellType96
        Me.sprNotes_Sheet1.Cells.Get(68, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(69, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(69, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(69, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(69, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(69, 0).Value = "                    AmountCreditedToProfitAndLossAsTransferFromRevaluationReserve" &
    "OnAccountOfAdditionalDepreciationChargedOnRevaluedTangibleAssets"
        '
        'Sheet1.Cells.Get(69, 1)
        '
        NumberCellType97.DecimalPlaces = 2
        NumberCellType97.MaximumValue = 99999999999999.0R
        NumberCellType97.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(69, 1).CellType = NumberCellType97
        Me.sprNotes_Sheet1.Cells.Get(69, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(69, 2)
        '
        NumberCellType98.DecimalPlaces = 2
        NumberCellType98.MaximumValue = 99999999999999.0R
        NumberCellType98.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(69, 2).CellType = NumberCellType98
        Me.sprNotes_Sheet1.Cells.Get(69, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(70, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(70, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(70, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(70, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(70, 0).Value = "                    ExcessProvisionDiminutionInValueInvestmentWrittenBack"
        '
        'Sheet1.Cells.Get(70, 1)
        '
        NumberCellType99.DecimalPlaces = 2
        NumberCellType99.MaximumValue = 99999999999999.0R
        NumberCellType99.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(70, 1).CellType = NumberCellType99
        Me.sprNotes_Sheet1.Cells.Get(70, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(70, 2)
        '
        NumberCellType100.DecimalPlaces = 2
        NumberCellType100.MaximumValue = 99999999999999.0R
        NumberCellType100.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(70, 2).CellType = NumberCellType100
        Me.sprNotes_Sheet1.Cells.Get(70, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(71, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(71, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(71, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(71, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(71, 0).Value = "                    ExcessProvisionsBadDoubtfulDebtsAdvancesWrittenBack"
        '
        'Sheet1.Cells.Get(71, 1)
        '
        NumberCellType101.DecimalPlaces = 2
        NumberCellType101.MaximumValue = 99999999999999.0R
        NumberCellType101.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(71, 1).CellType = NumberCellType101
        Me.sprNotes_Sheet1.Cells.Get(71, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(71, 2)
        '
        NumberCellType102.DecimalPlaces = 2
        NumberCellType102.MaximumValue = 99999999999999.0R
        NumberCellType102.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(71, 2).CellType = NumberCellType102
        Me.sprNotes_Sheet1.Cells.Get(71, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(72, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(72, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(72, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(72, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(72, 0).Value = "                    IncomeGovernmentGrantsSubsidies"
        '
        'Sheet1.Cells.Get(72, 1)
        '
        NumberCellType103.DecimalPlaces = 2
        NumberCellType103.MaximumValue = 99999999999999.0R
        NumberCellType103.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(72, 1).CellType = NumberCellType103
        Me.sprNotes_Sheet1.Cells.Get(72, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(72, 2)
        '
        NumberCellType104.DecimalPlaces = 2
        NumberCellType104.MaximumValue = 99999999999999.0R
        NumberCellType104.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(72, 2).CellType = NumberCellType104
        Me.sprNotes_Sheet1.Cells.Get(72, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(73, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(73, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(73, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(73, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(73, 0).Value = "                    IncomeExportIncentives"
        '
        'Sheet1.Cells.Get(73, 1)
        '
        NumberCellType105.DecimalPlaces = 2
        NumberCellType105.MaximumValue = 99999999999999.0R
        NumberCellType105.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(73, 1).CellType = NumberCellType105
        Me.sprNotes_Sheet1.Cells.Get(73, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(73, 2)
        '
        NumberCellType106.DecimalPlaces = 2
        NumberCellType106.MaximumValue = 99999999999999.0R
        NumberCellType106.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(73, 2).CellType = NumberCellType106
        Me.sprNotes_Sheet1.Cells.Get(73, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(74, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(74, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(74, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(74, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(74, 0).Value = "                    IncomeImportEntitlements"
        '
        'Sheet1.Cells.Get(74, 1)
        '
        NumberCellType107.DecimalPlaces = 2
        NumberCellType107.MaximumValue = 99999999999999.0R
        NumberCellType107.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(74, 1).CellType = NumberCellType107
        Me.sprNotes_Sheet1.Cells.Get(74, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(74, 2)
        '
        NumberCellType108.DecimalPlaces = 2
        NumberCellType108.MaximumValue = 99999999999999.0R
        NumberCellType108.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(74, 2).CellType = NumberCellType108
        Me.sprNotes_Sheet1.Cells.Get(74, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(75, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(75, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(75, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(75, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(75, 0).Value = "                    IncomeInsuranceClaims"
        '
        'Sheet1.Cells.Get(75, 1)
        '
        NumberCellType109.DecimalPlaces = 2
        NumberCellType109.MaximumValue = 99999999999999.0R
        NumberCellType109.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(75, 1).CellType = NumberCellType109
        Me.sprNotes_Sheet1.Cells.Get(75, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(75, 2)
        '
        NumberCellType110.DecimalPlaces = 2
        NumberCellType110.MaximumValue = 99999999999999.0R
        NumberCellType110.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(75, 2).CellType = NumberCellType110
        Me.sprNotes_Sheet1.Cells.Get(75, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(76, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(76, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(76, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(76, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(76, 0).Value = "                    IncomeFromSubsidiaries"
        '
        'Sheet1.Cells.Get(76, 1)
        '
        NumberCellType111.DecimalPlaces = 2
        NumberCellType111.MaximumValue = 99999999999999.0R
        NumberCellType111.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(76, 1).CellType = NumberCellType111
        Me.sprNotes_Sheet1.Cells.Get(76, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(76, 2)
        '
        NumberCellType112.DecimalPlaces = 2
        NumberCellType112.MaximumValue = 99999999999999.0R
        NumberCellType112.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(76, 2).CellType = NumberCellType112
        Me.sprNotes_Sheet1.Cells.Get(76, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(77, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(77, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(77, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(77, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(77, 0).Value = "                    InterestOnIncomeTaxRefund"
        '
        'Sheet1.Cells.Get(77, 1)
        '
        NumberCellType113.DecimalPlaces = 2
        NumberCellType113.MaximumValue = 99999999999999.0R
        NumberCellType113.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(77, 1).CellType = NumberCellType113
        Me.sprNotes_Sheet1.Cells.Get(77, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(77, 2)
        '
        NumberCellType114.DecimalPlaces = 2
        NumberCellType114.MaximumValue = 99999999999999.0R
        NumberCellType114.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(77, 2).CellType = NumberCellType114
        Me.sprNotes_Sheet1.Cells.Get(77, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(78, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(78, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(78, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(78, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(78, 0).Value = "                    IncomeOnBrokerageCommission"
        '
        'Sheet1.Cells.Get(78, 1)
        '
        NumberCellType115.DecimalPlaces = 2
        NumberCellType115.MaximumValue = 99999999999999.0R
        NumberCellType115.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(78, 1).CellType = NumberCellType115
        Me.sprNotes_Sheet1.Cells.Get(78, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(78, 2)
        '
        NumberCellType116.DecimalPlaces = 2
        NumberCellType116.MaximumValue = 99999999999999.0R
        NumberCellType116.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(78, 2).CellType = NumberCellType116
        Me.sprNotes_Sheet1.Cells.Get(78, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(79, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(79, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(79, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(79, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(79, 0).Value = "                    IncomeOnSalesTaxBenefit"
        '
        'Sheet1.Cells.Get(79, 1)
        '
        NumberCellType117.DecimalPlaces = 2
        NumberCellType117.MaximumValue = 99999999999999.0R
        NumberCellType117.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(79, 1).CellType = NumberCellType117
        Me.sprNotes_Sheet1.Cells.Get(79, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(79, 2)
        '
        NumberCellType118.DecimalPlaces = 2
        NumberCellType118.MaximumValue = 99999999999999.0R
        NumberCellType118.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(79, 2).CellType = NumberCellType118
        Me.sprNotes_Sheet1.Cells.Get(79, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(80, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(80, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(80, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(80, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(80, 0).Value = "                    ExcessProvisionsWrittenBack"
        '
        'Sheet1.Cells.Get(80, 1)
        '
        NumberCellType119.DecimalPlaces = 2
        NumberCellType119.MaximumValue = 99999999999999.0R
        NumberCellType119.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(80, 1).CellType = NumberCellType119
        Me.sprNotes_Sheet1.Cells.Get(80, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(80, 2)
        '
        NumberCellType120.DecimalPlaces = 2
        NumberCellType120.MaximumValue = 99999999999999.0R
        NumberCellType120.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(80, 2).CellType = NumberCellType120
        Me.sprNotes_Sheet1.Cells.Get(80, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(81, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(81, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(81, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(81, 0).Value = "                    LiabilitiesWrittenOff"
        '
        'Sheet1.Cells.Get(81, 1)
        '
        NumberCellType121.MaximumValue = 99999999999.99R
        NumberCellType121.MinimumValue = -999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(81, 1).CellType = NumberCellType121
        '
        'Sheet1.Cells.Get(81, 2)
        '
        NumberCellType122.MaximumValue = 9999999999999.99R
        NumberCellType122.MinimumValue = -999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(81, 2).CellType = NumberCellType122
        '
        'Sheet1.Cells.Get(82, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(82, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(82, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(82, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(82, 0).Value = "                    OtherAllowancesDeductionOtherIncome"
        '
        'Sheet1.Cells.Get(82, 1)
        '
        NumberCellType123.DecimalPlaces = 2
        NumberCellType123.MaximumValue = 99999999999999.0R
        NumberCellType123.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(82, 1).CellType = NumberCellType123
        Me.sprNotes_Sheet1.Cells.Get(82, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(82, 2)
        '
        NumberCellType124.DecimalPlaces = 2
        NumberCellType124.MaximumValue = 99999999999999.0R
        NumberCellType124.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(82, 2).CellType = NumberCellType124
        Me.sprNotes_Sheet1.Cells.Get(82, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(83, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(83, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(83, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(83, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(83, 0).Value = "                    MiscellaneousOtherNonoperatingIncome"
        '
        'Sheet1.Cells.Get(83, 1)
        '
        NumberCellType125.DecimalPlaces = 2
        NumberCellType125.MaximumValue = 99999999999999.0R
        NumberCellType125.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(83, 1).CellType = NumberCellType125
        Me.sprNotes_Sheet1.Cells.Get(83, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(83, 2)
        '
        NumberCellType126.DecimalPlaces = 2
        NumberCellType126.MaximumValue = 99999999999999.0R
        NumberCellType126.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(83, 2).CellType = NumberCellType126
        Me.sprNotes_Sheet1.Cells.Get(83, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(84, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(84, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(84, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(84, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(84, 0).Value = "               OtherNonoperatingIncome"
        '
        'Sheet1.Cells.Get(84, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(84, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType127.DecimalPlaces = 2
        NumberCellType127.MaximumValue = 99999999999999.0R
        NumberCellType127.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(84, 1).CellType = NumberCellType127
        Me.sprNotes_Sheet1.Cells.Get(84, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(84, 1).Formula = "SUM(R[-18]C:R[-4]C)+R[-3]C-R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(84, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(84, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(84, 1).Value = 0.0R
        '
        'Sheet1.Cells.Get(84, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(84, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType128.DecimalPlaces = 2
        NumberCellType128.MaximumValue = 99999999999999.0R
        NumberCellType128.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(84, 2).CellType = NumberCellType128
        Me.sprNotes_Sheet1.Cells.Get(84, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(84, 2).Formula = "SUM(R[-18]C:R[-4]C)+R[-3]C-R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(84, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(84, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(84, 2).Value = 0.0R
        '
        'Sheet1.Cells.Get(85, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(85, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(85, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(85, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(85, 0).Value = "          IncomeFromPipelineTransportation"
        '
        'Sheet1.Cells.Get(85, 1)
        '
        NumberCellType129.DecimalPlaces = 2
        NumberCellType129.MaximumValue = 99999999999999.0R
        NumberCellType129.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(85, 1).CellType = NumberCellType129
        Me.sprNotes_Sheet1.Cells.Get(85, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(85, 2)
        '
        NumberCellType130.DecimalPlaces = 2
        NumberCellType130.MaximumValue = 99999999999999.0R
        NumberCellType130.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(85, 2).CellType = NumberCellType130
        Me.sprNotes_Sheet1.Cells.Get(85, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(86, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(86, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(86, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(86, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(86, 0).Value = "          OtherIncome"
        '
        'Sheet1.Cells.Get(86, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(86, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType131.DecimalPlaces = 2
        NumberCellType131.MaximumValue = 99999999999999.0R
        NumberCellType131.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(86, 1).CellType = NumberCellType131
        Me.sprNotes_Sheet1.Cells.Get(86, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(86, 1).Formula = "R[-44]C+R[-30]C+R[-26]C+R[-22]C+R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(86, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(86, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(86, 1).Value = 0.0R
        '
        'Sheet1.Cells.Get(86, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(86, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType132.DecimalPlaces = 2
        NumberCellType132.MaximumValue = 99999999999999.0R
        NumberCellType132.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(86, 2).CellType = NumberCellType132
        Me.sprNotes_Sheet1.Cells.Get(86, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(86, 2).Formula = "R[-44]C+R[-30]C+R[-26]C+R[-22]C+R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(86, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(86, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(86, 2).Value = 0.0R
        '
        'Sheet1.Cells.Get(87, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(87, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(87, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(87, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(87, 0).Value = "          ShareOtherIncomeJointVentures"
        '
        'Sheet1.Cells.Get(87, 1)
        '
        NumberCellType133.DecimalPlaces = 2
        NumberCellType133.MaximumValue = 99999999999999.0R
        NumberCellType133.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(87, 1).CellType = NumberCellType133
        Me.sprNotes_Sheet1.Cells.Get(87, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(87, 2)
        '
        NumberCellType134.DecimalPlaces = 2
        NumberCellType134.MaximumValue = 99999999999999.0R
        NumberCellType134.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(87, 2).CellType = NumberCellType134
        Me.sprNotes_Sheet1.Cells.Get(87, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        '
        'Sheet1.Cells.Get(88, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(88, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(88, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(88, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(88, 0).Value = "          DisclosureOfDetailsOfAmountCreditedToProfitAndLossAsTransferFromR" &
    "evaluationReserveOnAccountOfAdditionalDepreciationChargedOnRevaluedTangibleAsset" &
    "s"
        '
        'Sheet1.Cells.Get(88, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(88, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType13.MaxLength = 0
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(88, 1).CellType = TextCellType13
        '
        'Sheet1.Cells.Get(88, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(88, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType14.MaxLength = 0
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(88, 2).CellType = TextCellType14
        '
        'Sheet1.Cells.Get(89, 0)
        '
        Me.sprNotes_Sheet1.Cells.Get(89, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(89, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(89, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(89, 0).Value = "     DisclosureOfFinanceCostAbstract"
        '
        'Sheet1.Cells.Get(89, 1)
        '
        Me.sprNotes_Sheet1.Cells.Get(89, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(89, 1).Border = LineBorder20
        NumberCellType135.MaximumValue = 9999999999999.99R
        NumberCellType135.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(89, 1).CellType = NumberCellType135
        Me.sprNotes_Sheet1.Cells.Get(89, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(89, 1).TabStop = False
        '
        'Sheet1.Cells.Get(89, 2)
        '
        Me.sprNotes_Sheet1.Cells.Get(89, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

    End Sub
End Class

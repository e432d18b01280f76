Partial Class frmNotesSubClassificationIncomeExpense
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, False)
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, False)
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder6 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder7 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder8 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder9 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder10 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder11 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType56 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType57 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType58 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder12 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim NumberCellType59 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder13 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType60 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType61 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType62 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType63 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType64 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType65 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType66 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType

        'sprNotes_Sheet1
        Me.sprNotes_Sheet1.Cells.Get(20, 0).VerticalAlignment = CType((FarPoint.Win.Spread.CellVerticalAlignment.Top Or FarPoint.Win.Spread.CellVerticalAlignment.General), FarPoint.Win.Spread.CellVerticalAlignment)

        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(20, 1).CellType = NumberCellType1
        Me.sprNotes_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(20, 2).CellType = NumberCellType2
        Me.sprNotes_Sheet1.Cells.Get(20, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.sprNotes_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(21, 0).Value = "                    MiscellaneousOtherOperatingRevenues"

        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(21, 1).CellType = NumberCellType3
        Me.sprNotes_Sheet1.Cells.Get(21, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(21, 2).CellType = NumberCellType4
        Me.sprNotes_Sheet1.Cells.Get(21, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(22, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(22, 0).Value = "               OtherOperatingRevenues"

        Me.sprNotes_Sheet1.Cells.Get(22, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType5.DecimalPlaces = 2
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(22, 1).CellType = NumberCellType5
        Me.sprNotes_Sheet1.Cells.Get(22, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(22, 1).Formula = "R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(22, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(22, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(22, 1).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(22, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType6.DecimalPlaces = 2
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(22, 2).CellType = NumberCellType6
        Me.sprNotes_Sheet1.Cells.Get(22, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(22, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(22, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(22, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(22, 2).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(23, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(23, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(23, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(23, 0).Value = "     DisclosureOfOtherIncomeAbstract"

        Me.sprNotes_Sheet1.Cells.Get(23, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

        NumberCellType7.MaximumValue = 9999999999999.99R
        NumberCellType7.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(23, 1).CellType = NumberCellType7
        Me.sprNotes_Sheet1.Cells.Get(23, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(23, 1).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(23, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(23, 2).Border = LineBorder1

        NumberCellType8.MaximumValue = 9999999999999.99R
        NumberCellType8.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(23, 2).CellType = NumberCellType8
        Me.sprNotes_Sheet1.Cells.Get(23, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(23, 2).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(24, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(24, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(24, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(24, 0).Value = "          DisclosureOfNotesOnOtherIncomeExplanatoryTextBlock"

        Me.sprNotes_Sheet1.Cells.Get(24, 1).BackColor = System.Drawing.Color.LightCyan

        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(24, 1).CellType = RichTextCellType1
        Me.sprNotes_Sheet1.Cells.Get(24, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(24, 1).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(24, 2).BackColor = System.Drawing.Color.LightCyan

        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        RichTextCellType2.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(24, 2).CellType = RichTextCellType2
        Me.sprNotes_Sheet1.Cells.Get(24, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(24, 2).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(25, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(25, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(25, 0).Value = "          InterestIncomeAbstract"

        Me.sprNotes_Sheet1.Cells.Get(25, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(25, 1).Border = LineBorder2

        NumberCellType9.MaximumValue = 9999999999999.99R
        NumberCellType9.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(25, 1).CellType = NumberCellType9
        Me.sprNotes_Sheet1.Cells.Get(25, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(25, 1).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(25, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(25, 2).Border = LineBorder3

        NumberCellType10.MaximumValue = 9999999999999.99R
        NumberCellType10.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(25, 2).CellType = NumberCellType10
        Me.sprNotes_Sheet1.Cells.Get(25, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(25, 2).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(26, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(26, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(26, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(26, 0).Value = "               InterestIncomeOnCurrentInvestmentsAbstract"

        Me.sprNotes_Sheet1.Cells.Get(26, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(26, 1).Border = LineBorder4

        NumberCellType11.MaximumValue = 9999999999999.99R
        NumberCellType11.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(26, 1).CellType = NumberCellType11
        Me.sprNotes_Sheet1.Cells.Get(26, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(26, 1).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(26, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(26, 2).Border = LineBorder5

        NumberCellType12.MaximumValue = 9999999999999.99R
        NumberCellType12.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(26, 2).CellType = NumberCellType12
        Me.sprNotes_Sheet1.Cells.Get(26, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(26, 2).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(27, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(27, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(27, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(27, 0).Value = "                         InterestOnFixedDepositsCurrentInvestments"

        NumberCellType13.DecimalPlaces = 2
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(27, 1).CellType = NumberCellType13
        Me.sprNotes_Sheet1.Cells.Get(27, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType14.DecimalPlaces = 2
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(27, 2).CellType = NumberCellType14
        Me.sprNotes_Sheet1.Cells.Get(27, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(28, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(28, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(28, 0).Value = "                         InterestFromCustomersOnAmountsOverdueCurrentInvestments"

        NumberCellType15.DecimalPlaces = 2
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(28, 1).CellType = NumberCellType15
        Me.sprNotes_Sheet1.Cells.Get(28, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType16.DecimalPlaces = 2
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(28, 2).CellType = NumberCellType16
        Me.sprNotes_Sheet1.Cells.Get(28, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(29, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(29, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(29, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(29, 0).Value = "                         InterestOnCurrentIntercorporateDeposits"

        NumberCellType17.DecimalPlaces = 2
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(29, 1).CellType = NumberCellType17
        Me.sprNotes_Sheet1.Cells.Get(29, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType18.DecimalPlaces = 2
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(29, 2).CellType = NumberCellType18
        Me.sprNotes_Sheet1.Cells.Get(29, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(30, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(30, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(30, 0).Value = "                         InterestOnCurrentDebtSecurities"

        NumberCellType19.DecimalPlaces = 2
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(30, 1).CellType = NumberCellType19
        Me.sprNotes_Sheet1.Cells.Get(30, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType20.DecimalPlaces = 2
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(30, 2).CellType = NumberCellType20
        Me.sprNotes_Sheet1.Cells.Get(30, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(31, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(31, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(31, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(31, 0).Value = "                         InterestOnCurrentGovernmentSecurities"

        NumberCellType21.DecimalPlaces = 2
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(31, 1).CellType = NumberCellType21
        Me.sprNotes_Sheet1.Cells.Get(31, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType22.DecimalPlaces = 2
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(31, 2).CellType = NumberCellType22
        Me.sprNotes_Sheet1.Cells.Get(31, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(32, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(32, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(32, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(32, 0).Value = "                         InterestOnOtherCurrentInvestments"

        NumberCellType23.DecimalPlaces = 2
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(32, 1).CellType = NumberCellType23
        Me.sprNotes_Sheet1.Cells.Get(32, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType24.DecimalPlaces = 2
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(32, 2).CellType = NumberCellType24
        Me.sprNotes_Sheet1.Cells.Get(32, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(33, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(33, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(33, 0).Value = "                   InterestIncomeOnCurrentInvestments"

        Me.sprNotes_Sheet1.Cells.Get(33, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType25.DecimalPlaces = 2
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(33, 1).CellType = NumberCellType25
        Me.sprNotes_Sheet1.Cells.Get(33, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(33, 1).Formula = "SUM(R[-6]C:R[-1]C)"
        Me.sprNotes_Sheet1.Cells.Get(33, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(33, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(33, 1).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(33, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType26.DecimalPlaces = 2
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(33, 2).CellType = NumberCellType26
        Me.sprNotes_Sheet1.Cells.Get(33, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(33, 2).Formula = "SUM(R[-6]C:R[-1]C)"
        Me.sprNotes_Sheet1.Cells.Get(33, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(33, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(33, 2).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(34, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(34, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(34, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(34, 0).Value = "               InterestIncomeOnLongTermInvestmentsAbstract"

        Me.sprNotes_Sheet1.Cells.Get(34, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(34, 1).Border = LineBorder6

        NumberCellType27.MaximumValue = 9999999999999.99R
        NumberCellType27.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(34, 1).CellType = NumberCellType27
        Me.sprNotes_Sheet1.Cells.Get(34, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(34, 1).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(34, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(34, 2).Border = LineBorder7

        NumberCellType28.MaximumValue = 9999999999999.99R
        NumberCellType28.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(34, 2).CellType = NumberCellType28
        Me.sprNotes_Sheet1.Cells.Get(34, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(34, 2).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(35, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(35, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(35, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(35, 0).Value = "                         InterestOnFixedDepositsLongTermInvestments"

        NumberCellType29.DecimalPlaces = 2
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(35, 1).CellType = NumberCellType29
        Me.sprNotes_Sheet1.Cells.Get(35, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        NumberCellType30.DecimalPlaces = 2
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(35, 2).CellType = NumberCellType30
        Me.sprNotes_Sheet1.Cells.Get(35, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(36, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(36, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(36, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(36, 0).Value = "                         InterestFromCustomersOnAmountsOverdueLongTermInvestments"

        NumberCellType31.DecimalPlaces = 2
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(36, 1).CellType = NumberCellType31
        Me.sprNotes_Sheet1.Cells.Get(36, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType32.DecimalPlaces = 2
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(36, 2).CellType = NumberCellType32
        Me.sprNotes_Sheet1.Cells.Get(36, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(37, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(37, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(37, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(37, 0).Value = "                         InterestOnLongTermIntercorporateDeposits"

        NumberCellType33.DecimalPlaces = 2
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(37, 1).CellType = NumberCellType33
        Me.sprNotes_Sheet1.Cells.Get(37, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType34.DecimalPlaces = 2
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(37, 2).CellType = NumberCellType34
        Me.sprNotes_Sheet1.Cells.Get(37, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(38, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(38, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(38, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(38, 0).Value = "                         InterestOnLongTermDebtSecurities"

        NumberCellType35.DecimalPlaces = 2
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(38, 1).CellType = NumberCellType35
        Me.sprNotes_Sheet1.Cells.Get(38, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType36.DecimalPlaces = 2
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(38, 2).CellType = NumberCellType36
        Me.sprNotes_Sheet1.Cells.Get(38, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(39, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(39, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(39, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(39, 0).Value = "                         InterestOnLongTermGovernmentSecurities"

        NumberCellType37.DecimalPlaces = 2
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(39, 1).CellType = NumberCellType37
        Me.sprNotes_Sheet1.Cells.Get(39, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType38.DecimalPlaces = 2
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(39, 2).CellType = NumberCellType38
        Me.sprNotes_Sheet1.Cells.Get(39, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(40, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(40, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(40, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(40, 0).Value = "                         InterestOnOtherLongTermInvestments"

        NumberCellType39.DecimalPlaces = 2
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(40, 1).CellType = NumberCellType39
        Me.sprNotes_Sheet1.Cells.Get(40, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType40.DecimalPlaces = 2
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(40, 2).CellType = NumberCellType40
        Me.sprNotes_Sheet1.Cells.Get(40, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(41, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(41, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(41, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(41, 0).Value = "                   InterestIncomeOnLongTermInvestments"

        Me.sprNotes_Sheet1.Cells.Get(41, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType41.DecimalPlaces = 2
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(41, 1).CellType = NumberCellType41
        Me.sprNotes_Sheet1.Cells.Get(41, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(41, 1).Formula = "SUM(R[-6]C:R[-1]C)"
        Me.sprNotes_Sheet1.Cells.Get(41, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(41, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(41, 1).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(41, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType42.DecimalPlaces = 2
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(41, 2).CellType = NumberCellType42
        Me.sprNotes_Sheet1.Cells.Get(41, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(41, 2).Formula = "SUM(R[-6]C:R[-1]C)"
        Me.sprNotes_Sheet1.Cells.Get(41, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(41, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(41, 2).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(42, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(42, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(42, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(42, 0).Value = "               InterestIncome"

        Me.sprNotes_Sheet1.Cells.Get(42, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType43.DecimalPlaces = 2
        NumberCellType43.MaximumValue = 99999999999999.0R
        NumberCellType43.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(42, 1).CellType = NumberCellType43
        Me.sprNotes_Sheet1.Cells.Get(42, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(42, 1).Formula = "R[-9]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(42, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(42, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(42, 1).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(42, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType44.DecimalPlaces = 2
        NumberCellType44.MaximumValue = 99999999999999.0R
        NumberCellType44.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(42, 2).CellType = NumberCellType44
        Me.sprNotes_Sheet1.Cells.Get(42, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(42, 2).Formula = "R[-9]C+R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(42, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(42, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(42, 2).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(43, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(43, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(43, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(43, 0).Value = "          DividendIncomeAbstract"

        Me.sprNotes_Sheet1.Cells.Get(43, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(43, 1).Border = LineBorder8

        NumberCellType45.MaximumValue = 9999999999999.99R
        NumberCellType45.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(43, 1).CellType = NumberCellType45
        Me.sprNotes_Sheet1.Cells.Get(43, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(43, 1).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(43, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(43, 2).Border = LineBorder9

        NumberCellType46.MaximumValue = 9999999999999.99R
        NumberCellType46.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(43, 2).CellType = NumberCellType46
        Me.sprNotes_Sheet1.Cells.Get(43, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(43, 2).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(44, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(44, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(44, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(44, 0).Value = "               DividendIncomeCurrentInvestmentsAbstract"

        Me.sprNotes_Sheet1.Cells.Get(44, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(44, 1).Border = LineBorder10

        NumberCellType47.MaximumValue = 9999999999999.99R
        NumberCellType47.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(44, 1).CellType = NumberCellType47
        Me.sprNotes_Sheet1.Cells.Get(44, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(44, 1).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(44, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(44, 2).Border = LineBorder11

        NumberCellType48.MaximumValue = 9999999999999.99R
        NumberCellType48.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(44, 2).CellType = NumberCellType48
        Me.sprNotes_Sheet1.Cells.Get(44, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(44, 2).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(45, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(45, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(45, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(45, 0).Value = "                         DividendIncomeCurrentInvestmentsFromSubsidiaries"

        NumberCellType49.DecimalPlaces = 2
        NumberCellType49.MaximumValue = 99999999999999.0R
        NumberCellType49.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(45, 1).CellType = NumberCellType49
        Me.sprNotes_Sheet1.Cells.Get(45, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType50.DecimalPlaces = 2
        NumberCellType50.MaximumValue = 99999999999999.0R
        NumberCellType50.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(45, 2).CellType = NumberCellType50
        Me.sprNotes_Sheet1.Cells.Get(45, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(46, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(46, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(46, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(46, 0).Value = "                         DividendIncomeCurrentEquitySecurities"

        NumberCellType51.DecimalPlaces = 2
        NumberCellType51.MaximumValue = 99999999999999.0R
        NumberCellType51.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(46, 1).CellType = NumberCellType51
        Me.sprNotes_Sheet1.Cells.Get(46, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType52.DecimalPlaces = 2
        NumberCellType52.MaximumValue = 99999999999999.0R
        NumberCellType52.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(46, 2).CellType = NumberCellType52
        Me.sprNotes_Sheet1.Cells.Get(46, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(47, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(47, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(47, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(47, 0).Value = "                         DividendIncomeCurrentMutualFunds"

        NumberCellType53.DecimalPlaces = 2
        NumberCellType53.MaximumValue = 99999999999999.0R
        NumberCellType53.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(47, 1).CellType = NumberCellType53
        Me.sprNotes_Sheet1.Cells.Get(47, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType54.DecimalPlaces = 2
        NumberCellType54.MaximumValue = 99999999999999.0R
        NumberCellType54.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(47, 2).CellType = NumberCellType54
        Me.sprNotes_Sheet1.Cells.Get(47, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(48, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(48, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(48, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(48, 0).Value = "                         DividendIncomeCurrentInvestmentsFromOthers"

        NumberCellType55.DecimalPlaces = 2
        NumberCellType55.MaximumValue = 99999999999999.0R
        NumberCellType55.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(48, 1).CellType = NumberCellType55
        Me.sprNotes_Sheet1.Cells.Get(48, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType56.DecimalPlaces = 2
        NumberCellType56.MaximumValue = 99999999999999.0R
        NumberCellType56.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(48, 2).CellType = NumberCellType56
        Me.sprNotes_Sheet1.Cells.Get(48, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(49, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(49, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(49, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(49, 0).Value = "                   DividendIncomeCurrentInvestments"

        Me.sprNotes_Sheet1.Cells.Get(49, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType57.DecimalPlaces = 2
        NumberCellType57.MaximumValue = 99999999999999.0R
        NumberCellType57.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(49, 1).CellType = NumberCellType57
        Me.sprNotes_Sheet1.Cells.Get(49, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(49, 1).Formula = "SUM(R[-4]C:R[-1]C)"
        Me.sprNotes_Sheet1.Cells.Get(49, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(49, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(49, 1).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(49, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))

        NumberCellType58.DecimalPlaces = 2
        NumberCellType58.MaximumValue = 99999999999999.0R
        NumberCellType58.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(49, 2).CellType = NumberCellType58
        Me.sprNotes_Sheet1.Cells.Get(49, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(49, 2).Formula = "SUM(R[-4]C:R[-1]C)"
        Me.sprNotes_Sheet1.Cells.Get(49, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(49, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(49, 2).Value = 0.0R

        Me.sprNotes_Sheet1.Cells.Get(50, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(50, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(50, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(50, 0).Value = "               DividendIncomeLongTermInvestmentsAbstract"

        Me.sprNotes_Sheet1.Cells.Get(50, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(50, 1).Border = LineBorder12

        NumberCellType59.MaximumValue = 9999999999999.99R
        NumberCellType59.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(50, 1).CellType = NumberCellType59
        Me.sprNotes_Sheet1.Cells.Get(50, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(50, 1).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(50, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(50, 2).Border = LineBorder13

        NumberCellType60.MaximumValue = 9999999999999.99R
        NumberCellType60.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(50, 2).CellType = NumberCellType60
        Me.sprNotes_Sheet1.Cells.Get(50, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(50, 2).TabStop = False

        Me.sprNotes_Sheet1.Cells.Get(51, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(51, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(51, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(51, 0).Value = "                         DividendIncomeLongTermInvestmentsFromSubsidiaries"

        NumberCellType61.DecimalPlaces = 2
        NumberCellType61.MaximumValue = 99999999999999.0R
        NumberCellType61.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(51, 1).CellType = NumberCellType61
        Me.sprNotes_Sheet1.Cells.Get(51, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType62.DecimalPlaces = 2
        NumberCellType62.MaximumValue = 99999999999999.0R
        NumberCellType62.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(51, 2).CellType = NumberCellType62
        Me.sprNotes_Sheet1.Cells.Get(51, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(52, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(52, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(52, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(52, 0).Value = "                         DividendIncomeLongTermEquitySecurities"

        NumberCellType63.DecimalPlaces = 2
        NumberCellType63.MaximumValue = 99999999999999.0R
        NumberCellType63.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(52, 1).CellType = NumberCellType63
        Me.sprNotes_Sheet1.Cells.Get(52, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType64.DecimalPlaces = 2
        NumberCellType64.MaximumValue = 99999999999999.0R
        NumberCellType64.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(52, 2).CellType = NumberCellType64
        Me.sprNotes_Sheet1.Cells.Get(52, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(53, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(53, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(53, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(53, 0).Value = "                         DividendIncomeLongTermMutualFunds"

        NumberCellType65.DecimalPlaces = 2
        NumberCellType65.MaximumValue = 99999999999999.0R
        NumberCellType65.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(53, 1).CellType = NumberCellType65
        Me.sprNotes_Sheet1.Cells.Get(53, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        NumberCellType66.DecimalPlaces = 2
        NumberCellType66.MaximumValue = 99999999999999.0R
        NumberCellType66.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(53, 2).CellType = NumberCellType66
        Me.sprNotes_Sheet1.Cells.Get(53, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)

        Me.sprNotes_Sheet1.Cells.Get(54, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(54, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(54, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(54, 0).Value = "                         DividendIncomeLongTermInvestmentsFromOthers"

    End Sub

End Class

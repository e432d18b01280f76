Partial Class frmNotesSubclassification
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReserveAndSurplus As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents sprDisclosureProducingProerties As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDisclosurePreproducingProperties As FarPoint.Win.Spread.FpSpread

    Friend WithEvents sprDisclosureBreakupProvisions As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprBankBalance As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotesSubclassification_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprNotesSubclassification As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grpDetailProducingProerties As System.Windows.Forms.GroupBox
    Friend WithEvents sprDetailProducingProerties As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDetailProducingProerties_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnPreviewPrintDetailProducingProerties As System.Windows.Forms.Button
    Friend WithEvents lblFY2 As System.Windows.Forms.Label
    Friend WithEvents btnCloseDetailProducingProerties As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSaveDetailProducingProerties As System.Windows.Forms.Button
    Friend WithEvents grpDisclosurePreproducingPropertiesThird As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreviewPrintPreproducingProperties As System.Windows.Forms.Button
    Friend WithEvents lblFY3 As System.Windows.Forms.Label
    Friend WithEvents btnClosePreproducingProperties As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSavePreproducingProperties As System.Windows.Forms.Button
    Friend WithEvents grpLoansAndAdvances As System.Windows.Forms.GroupBox
    Friend WithEvents lblFY4 As System.Windows.Forms.Label
    Friend WithEvents btnCloseLoansAndAdvances As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnSaveLoansAndAdvances As System.Windows.Forms.Button

    Friend WithEvents GrpLongTermTradeReceivables As System.Windows.Forms.GroupBox
    Friend WithEvents SprLongTermTradeReceivables As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprLongTermTradeReceivables_Sheet1 As FarPoint.Win.Spread.SheetView
End Class

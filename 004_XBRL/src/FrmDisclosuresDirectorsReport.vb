' Declares the Windows Forms designer half of a partial form class: action buttons for two record
' sections, a group box, an embedded web browser, two auto-fill menu items and two private fields.
' WithEvents lets the class's handlers bind to these controls through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Any Handles clause must name these exact fields, so renaming a button means updating every
    ''' clause that refers to it.
    ''' </summary>
    Friend WithEvents btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport As Button
    Friend WithEvents btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport As Button
    Friend WithEvents btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport As Button
    Friend WithEvents btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport As Button
    Friend WithEvents grpDetailsOfManagerialPersonnelsRemuneration As GroupBox
    Friend WithEvents btnCloseDetailsOfManagerialPersonnelsRemuneration As Button
    Friend WithEvents btnDeleteDetailsOfManagerialPersonnelsRemuneration As Button
    Friend WithEvents btnPreviewDetailsOfManagerialPersonnelsRemuneration As Button
    Friend WithEvents btnSaveDetailsOfManagerialPersonnelsRemuneration As Button
    Friend WithEvents AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' At class level Dim makes these fields Private; the Boolean starts False and the String
    ''' starts Nothing until code assigns them.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim DiscloserFY As String

End Class

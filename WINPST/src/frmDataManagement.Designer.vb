Partial Class frmDataManagement
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAIActiveName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDBSize As System.Windows.Forms.Label
    Friend WithEvents lblDBDate As System.Windows.Forms.Label
    Friend WithEvents txtDBSize As System.Windows.Forms.TextBox
    Friend WithEvents txtDBDate As System.Windows.Forms.TextBox
    Friend WithEvents lvSurveyAreas As System.Windows.Forms.ListView
    Friend WithEvents lvColSelectCheck As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvColSSArea As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvColCount As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvColLoaded As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvColVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvColVersionDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvColAreaSymbol As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDBNbrSelected As System.Windows.Forms.Label
    Friend WithEvents txtDBNbrSelected As System.Windows.Forms.TextBox
    Friend WithEvents lblDBNbrLoaded As System.Windows.Forms.Label
    Friend WithEvents txtDBNbrLoaded As System.Windows.Forms.TextBox
    Friend WithEvents btnResetLoaded As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkUseSSURGO As System.Windows.Forms.CheckBox
    Friend WithEvents cboSSURGOCached As Syncfusion.Windows.Forms.Tools.MultiColumnComboBox
End Class

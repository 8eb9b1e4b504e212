Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton_CreateMacroData As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditTargetPathForMacroStorageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTargetPathForArticleDataStorageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateArticleDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateMacroDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateAllMacrosAndDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList_MenuImages As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_ClearSelection As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents CableType As System.Data.DataColumn
    Friend WithEvents OuterDiameter As System.Data.DataColumn
    Friend WithEvents MinBendingRadius As System.Data.DataColumn
    Friend WithEvents Copperfactor As System.Data.DataColumn
    Friend WithEvents CableWeightPerMeter As System.Data.DataColumn
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeutschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoDetectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents ArticleNumberDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductCodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureFileNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

Partial Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region " Windows Form Designer generated code "

    Friend WithEvents RibbonControl1 As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents mnuFile As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents GalleryContainer1 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents labelItem8 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ButtonItem8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem9 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer4 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem13 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents rbHome As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents rbTools As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents tbSetup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents QatCustomizeItem1 As DevComponents.DotNetBar.QatCustomizeItem
    Friend WithEvents RibbonBar4 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents RibbonBar3 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents tbManageFees As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar2 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer5 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents tbManageCustomers As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbSearch As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbViewHistory As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbManageSecurity As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbNewTransaction As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuNewSale As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel4 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rbReports As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents rbHelp As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents tbBadChecks As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbQuickInsert As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents mnuHelp As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents mnuPrint As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents mnuImport As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents mnuBackup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuResetWindowPositions As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSetup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbPrintReports As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer6 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents mnuManageOtherCharges As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuProductList As DevComponents.DotNetBar.ButtonItem
#End Region

End Class

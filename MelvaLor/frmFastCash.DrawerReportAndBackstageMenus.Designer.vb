Partial Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Friend WithEvents mnuDoNotCashList As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar8 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents mnuViewNotices As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents rbVirtualDrawers As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer7 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents mnuDrawerBalance As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuAddToDrawer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRemoveFromDrawer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer8 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents mnuManageDrawers As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar6 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnSetup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar11 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer10 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents mnuCTRReport As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuIRSYearly As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuCreateTaxCDRom As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar10 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer9 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents mnuPrintAllDepositSlips As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuPrintSelectedDepositSlips As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar9 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnPrintReports As DevComponents.DotNetBar.ButtonItem
    Private WithEvents itemPanel1 As DevComponents.DotNetBar.ItemPanel
    Private WithEvents buttonItem77 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonItem73 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonItem74 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonItem75 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents labelX3 As DevComponents.DotNetBar.LabelX
    Private WithEvents ItemPanel4 As DevComponents.DotNetBar.ItemPanel
    Private WithEvents mnuELearning As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuOnlineSupport As DevComponents.DotNetBar.ButtonItem
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents ItemPanel3 As DevComponents.DotNetBar.ItemPanel
    Private WithEvents mnuDatabaseRepairTool As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuSetMaxMemory As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuModifyNetworkProperties As DevComponents.DotNetBar.ButtonItem
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents mnuUtilities As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents mnuWorkOffline As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ItemPanel2 As DevComponents.DotNetBar.ItemPanel
    Private WithEvents mnuImportABABanks As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuImportBackup As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ItemPanel5 As DevComponents.DotNetBar.ItemPanel
    Private WithEvents mnuJoinMeeting As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuAbout As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuContents As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuCheckUpdates As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuContact As DevComponents.DotNetBar.ButtonItem

End Class

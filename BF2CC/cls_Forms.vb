''' <summary>
''' Holds references to the application's forms as public fields, one per form type, so code holding
''' this object can reach any of them. Each field stays Nothing until assigned.
''' </summary>
Public Class cls_Forms
    Public Form1 As Form1
    Public frmSplash As frmSplash
    Public frmPlayers As frmPlayers
    Public frmServerSettings As frmServerSettings
    Public frmDaemonServerSettings As frmDaemonServerSettings2
    Public frmLogin As frmLogin
    Public frmMapList As frmMapList
    Public frmLog As frmLog
    Public frmVOIP As frmVOIPSettings
    Public frmBanlist As frmBanlist
    Public frmTip As frmTip
    Public frmUsers As frmUsers
    Public frmChat As frmChat
    Public frmAutoAdmin As frmAutoAdmin
    Public frmPB As frmPunkBuster
    Public frmGetLogs As frmGetLogs
    Public frmSlots As frmSlots

End Class

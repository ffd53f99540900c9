Partial Class RgrTest_Tabbed
    Inherits System.Windows.Forms.Form

    Private WithEvents lblBurstAvg As System.Windows.Forms.Label
    Private WithEvents chkBurstTrigExt As System.Windows.Forms.CheckBox
    Private WithEvents lblBurstMin As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents lblLB_UninitializeSensor_SN As System.Windows.Forms.Label
    Private WithEvents btnLB_UninitializeSensor_SN As System.Windows.Forms.Button
    Friend WithEvents tabOther As System.Windows.Forms.TabPage
    Private WithEvents lblIsDeviceMine_Idx As System.Windows.Forms.Label
    Private WithEvents btnLB_IsDeviceMine_Idx As System.Windows.Forms.Button
    Private WithEvents lblDeviceInUse_Idx As System.Windows.Forms.Label
    Private WithEvents btnLB_IsDeviceInUse_Idx As System.Windows.Forms.Button

    Public Structure OPTION_DATE
        Public YEAR As Integer
        Public MONTH As Integer
        Public DAY As Integer
    End Structure
End Class

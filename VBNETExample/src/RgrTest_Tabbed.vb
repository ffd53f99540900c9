' Declares the form's working state and display text: sensor descriptor bytes, the current address
' and index, model number, connection type, option states and option dates, plus numeric format
' strings and status messages. The SDByte, MODEL_NUMBER, CONN_TYPES, FEATURE_STATE and OPTION_DATE
' types of these fields come from the imported namespace.
Imports LB2_Declarations

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class RgrTest_Tabbed
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In this .NET custom format the zero before the point forces a units digit and "0###" allows
    ''' one to four decimals, so 2.5 shows as "2.5" and 0.123456 as "0.1235".
    ''' </summary>
    Private Const DFLT_1_NUM_FMT As String = "###0.0###"
    ''' <summary>
    ''' Always three decimals, so 2.5 shows as "2.500".
    ''' </summary>
    Private Const DFLT_2_NUM_FMT As String = "###0.000"
    Private Const INVALID_RTN_VAL As Integer = 0

    Private sensDesc() As SDByte
    Private currAddr As Integer
    Private currIdx As Integer
    Private currMN As MODEL_NUMBER
    Private currConnType As CONN_TYPES
    Private currTriggerOpt As FEATURE_STATE
    Private currRecorderOutOpt As FEATURE_STATE
    Private currCalAndWtyOpt As FEATURE_STATE
    Private currFilterOpt As FEATURE_STATE
    Private currWtyExpDate As OPTION_DATE
    Private currCalExpDate As OPTION_DATE
    Private currCalDueDate As OPTION_DATE
    Private sbCopyString As Text.StringBuilder
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fixed texts for status, option state, yes/no and device ownership results.
    ''' </summary>
    Private Const MSG_PLEASE_WAIT As String = "...please wait..."
    Private Const MSG_OPT_ON As String = "On"
    Private Const MSG_OPT_OFF As String = "Off"
    Private Const MSG_TRUE As String = "True"
    Private Const MSG_FALSE As String = "False"
    Private Const MSG_ERROR As String = "Error"
    Private Const MSG_INIT_ERROR As String = "Error: Initialize sensor"
    Private Const MSG_TAKE_TRACE_ERROR As String = "Error: Take trace"
    Private Const MSG_SUCCESS As String = "Success"
    Private Const MSG_FAILURE As String = "Failure"
    Private Const MSG_YES As String = "Yes"
    Private Const MSG_NO As String = "No"
    Private Const MSG_CANCELLED As String = "Cancelled"
    Private Const MSG_SENSOR_TRYING_TO_INITALIZE As String = "...trying to initialize..."
    Private Const MSG_SENSOR_IS_NOT_CONNECTED As String = "Sensor is not connected"
    Private Const MSG_SENSOR_FAILED_TO_INITIALIZE As String = "Sensor failed to initilize"
    Private Const MSG_DEVICE_IN_USE As String = "In use"
    Private Const MSG_DEVICE_NOT_IN_USE As String = "Not in use"
    Private Const MSG_DEVICE_IS_MINE As String = "Is mine"
    Private Const MSG_DEVICE_IS_NOT_MINE As String = "Is not mine"
End Class

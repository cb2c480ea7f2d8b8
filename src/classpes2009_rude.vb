' Exposes ML training values, two week counters, the own club name and the transfer frequency of
' the shared modifiedrude object, reached through Formpes2009.a, for editing in a property grid.
' Each setter writes straight into that object. No property checks its input against the range or
' length stated in its Description.
Imports System.ComponentModel

Public Class classpes2009_rude
    ''' <summary>
    ''' Transfer frequency levels are Low=0, Normal=1 and High=2. A stored value outside 0-2 still
    ''' converts to user1 and is shown as a bare number.
    ''' </summary>
    Enum user1 As UInt32
        高High = 2
        普通Normal = 1
        低Low = 0
    End Enum
    ''' <summary>
    ''' Text comes in and CUInt converts it, so non-numeric text throws. A value of "150" is stored
    ''' even though the Description says 0-100.
    ''' </summary>
    <DisplayName("00 全体训练参数(Wohole Strengthen)")> _
    <Description("0-100，注意修改后游戏中看不到增长条变化，但是实际上已经增长了。仅用于ML")> _
    <Category("ML_strengthen")> _
    Public Property u_ml_wholetraining As String
        Get
            Return Formpes2009.a.modifiedrude.wholetraining
        End Get
        Set(value As String)
            Formpes2009.a.modifiedrude.wholetraining = CUInt(value)
        End Set
    End Property
    <DisplayName("01 单项训练参数(Single Strengthen)")> _
    <Description("0-100，注意修改后游戏中看不到增长条变化，但是实际上已经增长了。仅用于ML")> _
    <Category("ML_strengthen")> _
    Public Property u_ml_singletraining As String
        Get
            Return Formpes2009.a.modifiedrude.singletraining
        End Get
        Set(value As String)
            Formpes2009.a.modifiedrude.singletraining = CUInt(value)
        End Set
    End Property
    ''' <summary>
    ''' The two week values are independent properties, and nothing keeps mldate1 one below mldate2.
    ''' If mldate2 is set to 10, mldate1 has to be set to 9 separately, as the Description asks.
    ''' </summary>
    <DisplayName("02 周-1?(Week-1?)")> _
    <Description("正常情况下比周数少1，改周必须第二、第三项一起改动")> _
    <Category("ML_strengthen")> _
    Public Property u_ml_date1 As UInt32
        Get
            Return Formpes2009.a.modifiedrude.mldate1
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedrude.mldate1 = value
        End Set
    End Property
    <DisplayName("03 周(Week)")> _
    <Description("正常情况下比周数少1，改周必须第二、第三项一起改动")> _
    <Category("ML_strengthen")> _
    Public Property u_ml_date2 As UInt32
        Get
            Return Formpes2009.a.modifiedrude.mldate2
        End Get
        Set(value As UInt32)
            Formpes2009.a.modifiedrude.mldate2 = value
        End Set
    End Property
    <DisplayName("04 本队队名(Name of my club)")> _
    <Description("不多于16个汉字，48bit。仅用于ML")> _
    <Category("ML_strengthen")> _
    Public Property u_ml_myteamname As String
        Get
            Return Formpes2009.a.modifiedrude.myteamname
        End Get
        Set(value As String)
            Formpes2009.a.modifiedrude.myteamname = value
        End Set
    End Property
    ''' <summary>
    ''' The grid offers the user1 names for this field, and the chosen member is stored as its
    ''' number, e.g. High stores 2.
    ''' </summary>
    <DisplayName("05 转会频率(transfer frequency)")> _
    <Description("不多于16个汉字，48bit。仅用于ML")> _
    <Category("ML_strengthen")> _
    Public Property u_ml_frequency As user1
        Get
            Return Formpes2009.a.modifiedrude.ml_frequency
        End Get
        Set(value As user1)
            Formpes2009.a.modifiedrude.ml_frequency = value
        End Set
    End Property
End Class

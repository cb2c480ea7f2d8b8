' Exposes the building being edited as labelled properties for a property grid from
' System.ComponentModel, where DisplayName supplies the shown label and Description the hint text.
' Formnobu11pk.current must be set before any property is read or written.
Imports System.ComponentModel

''' <summary>
''' Holds no state: every property reads and writes Formnobu11pk.current.modifiedbuilding
''' (current is the form's a).
''' </summary>
Public Class classnobu11pk_building
    ''' <summary>
    ''' The numeric prefix in each DisplayName keeps the grid's alphabetical order matching this
    ''' declaration order.
    ''' </summary>
    <DisplayName("00 生产")> <Description("")> _
    Public Property u_building_build() As UInt32
        Get
            Return Formnobu11pk.current.modifiedbuilding.build
        End Get
        Set(ByVal Value As UInt32)
            Formnobu11pk.current.modifiedbuilding.build = Value
        End Set
    End Property
    ''' <summary>
    ''' The five-character limit appears only as a hint, and the setter stores the string as given.
    ''' </summary>
    <DisplayName("01 建筑")> <Description("不多于5个汉字")> _
    Public Property u_building_name() As String
        Get
            Return Formnobu11pk.current.modifiedbuilding.name
        End Get
        Set(ByVal value As String)
            Formnobu11pk.current.modifiedbuilding.name = value
        End Set
    End Property
    ''' <summary>
    ''' The 0-255 range is only a hint; the setter passes any UInt32 through unchanged.
    ''' </summary>
    <DisplayName("02 耐久")> <Description("0-255")> _
    Public Property u_building_solidity() As UInt32
        Get
            Return Formnobu11pk.current.modifiedbuilding.solidity
        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.current.modifiedbuilding.solidity = value
        End Set
    End Property


End Class

' Makes a string property show a fixed drop-down in a property grid, taking its items from the
' StrListAttribute on the property being edited. The collection is built on the first request to a
' converter instance and reused afterwards.
Imports System.ComponentModel

'自定义TypeConverter
Public Class StrChoice
    Inherits StringConverter
    'StandardValuesCollection集合，下面对集合进行缓存，加快控件加载速度。
    Dim theValues As TypeConverter.StandardValuesCollection

    '返回ture表示允许开发人员选择标准值列表中的项，否则只显示其值。
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    '返回false表示允许属性能够编辑，为true表示控件将对用户输入执行严格的相等性检查
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    '返回StandardValuesCollection 集合
    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' Only the first context seen by this instance is used to build the list; later calls
        ' return the cached collection, whatever property they come from.
        If theValues Is Nothing Then
            '根据传递的StrListAttribute属性值创建StandardValuesCollection 集合
            Dim attr As StrListAttribute
            ' Needs a context whose PropertyDescriptor carries a StrListAttribute.
            attr = CType(context.PropertyDescriptor.Attributes.Item(GetType(StrListAttribute)), StrListAttribute)
            theValues = New TypeConverter.StandardValuesCollection(attr.List)
        End If
        Return theValues
    End Function
End Class

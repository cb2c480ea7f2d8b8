Imports System.ComponentModel

'让属性表把补丁分组展开成各自的行
Public Class SpellingOptionsConverter
    Inherits ExpandableObjectConverter
End Class

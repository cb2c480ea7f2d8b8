' Exposes patch settings as three editable objects, grouped by their labels as stat caps, merit
' thresholds and childbirth settings. Each property reads and writes one field of
' Formnobu11pk.a.otherpatch, and the classes keep no state of their own. A value set through a
' property is therefore stored in that field at once, and it is what every later get returns. The
' DisplayName and Description attributes give the label and help text that
' System.ComponentModel-based editors show. The class-level TypeConverter attribute hands
' conversion and display of each object to SpellingOptionsConverter. No setter validates or
' converts its value.
Imports System.ComponentModel
Imports bellera.classnobu11pk_patch
''' <summary>
''' The four stats come in pairs, labelled as a cap and as the value the stat becomes once it passes
''' that cap. Each half is a separate field, and nothing here ties the second to the first. The
''' descriptions say outright that the second may be the larger one.
''' </summary>
<System.ComponentModel.DisplayName("00 武将自然能力极限")> _
<System.ComponentModel.Description("")> _
<TypeConverter(GetType(SpellingOptionsConverter))> _
Public Class otherpatch_maxnengli
    ''' <summary>
    ''' The two-digit prefix on each label fixes the order when labels are sorted as text: 07 sorts
    ''' after 06, whereas an unpadded 7 would sort after a later 10.
    ''' </summary>
    <System.ComponentModel.DisplayName("00 政治上限")> _
    <System.ComponentModel.Description("0-255.大于127有异常")> _
           Public Property u_maxpolitics1() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxpolitics1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxpolitics1 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("01 超过上限后政治变成")> _
    <System.ComponentModel.Description("0-255.可比上限大")> _
           Public Property u_maxpolitics2() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxpolitics2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxpolitics2 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("02 统率上限")> _
    <System.ComponentModel.Description("0-255.大于127有异常")> _
           Public Property u_maxorders1() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxorders1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxorders1 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("03 超过上限后统率变成")> _
    <System.ComponentModel.Description("0-255.可比上限大")> _
           Public Property u_maxorders2() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxorders2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxorders2 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("04 智力上限")> _
        <System.ComponentModel.Description("0-255.大于127有异常")> _
               Public Property u_maxintelligence1() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxintelligence1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxintelligence1 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("05 超过上限后智力变成")> _
    <System.ComponentModel.Description("0-255.可比上限大")> _
           Public Property u_maxintelligence2() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxintelligence2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxintelligence2 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("06 教养上限")> _
    <System.ComponentModel.Description("0-255.大于127有异常")> _
           Public Property u_maxeducate1() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxeducate1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxeducate1 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("07 超过上限后教养变成")> _
    <System.ComponentModel.Description("0-255.可比上限大")> _
           Public Property u_maxeducate2() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxeducate2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxeducate2 = value

        End Set
    End Property
End Class
''' <summary>
''' Holds a cap and overflow pair for merit, then six thresholds labelled by rank from 宿老 down to
''' 足轻番头. The descriptions give the defaults 600, 400, 300, 200, 100 and 50, so the thresholds
''' descend. Nothing here keeps that order, and setting 家老 to 700 above 宿老's 600 is stored as given.
''' </summary>
<System.ComponentModel.DisplayName("01 功勋")> _
<System.ComponentModel.Description("")> _
<TypeConverter(GetType(SpellingOptionsConverter))> _
Public Class otherpatch_contribution
    <System.ComponentModel.DisplayName("00 功勋上限")> _
    <System.ComponentModel.Description("默认999.0-65535")> _
           Public Property u_maxcontribution1() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxcontribution1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxcontribution1 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("01 超过上限后功勋变成")> _
    <System.ComponentModel.Description("0-65535.可比上限大")> _
           Public Property u_maxcontribution2() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.maxcontribution2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.maxcontribution2 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("02 宿老功勋")> _
    <System.ComponentModel.Description("默认600.0-65535")> _
           Public Property u_contribution1() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.contribution1

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.contribution1 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("03 家老功勋")> _
    <System.ComponentModel.Description("默认400.0-65535")> _
           Public Property u_contribution2() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.contribution2

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.contribution2 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("04 中老功勋")> _
    <System.ComponentModel.Description("默认300.0-65535")> _
           Public Property u_contribution3() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.contribution3

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.contribution3 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("05 侍大将功勋")> _
    <System.ComponentModel.Description("默认200.0-65535")> _
           Public Property u_contribution4() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.contribution4

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.contribution4 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("06 足轻大将功勋")> _
        <System.ComponentModel.Description("默认100.0-255")> _
               Public Property u_contribution5() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.contribution5

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.contribution5 = value

        End Set
    End Property
    <System.ComponentModel.DisplayName("07 足轻番头功勋")> _
        <System.ComponentModel.Description("默认50.0-255")> _
               Public Property u_contribution6() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.contribution6

        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.contribution6 = value

        End Set
    End Property
End Class
''' <summary>
''' Four childbirth settings with empty descriptions, so the editor shows no help text for any of
''' them. The minimum and maximum ages are separate fields with no cross-check, and a minimum of 40
''' with a maximum of 30 is accepted as entered.
''' </summary>
<System.ComponentModel.DisplayName("02 生育")> _
<System.ComponentModel.Description("")> _
<TypeConverter(GetType(SpellingOptionsConverter))> _
Public Class otherpatch_bear
    <System.ComponentModel.DisplayName("00 不生孩子武将")> _
    <System.ComponentModel.Description("")> _
           Public Property u_nobearman() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.nobearman
        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.nobearman = value
        End Set
    End Property
    <System.ComponentModel.DisplayName("01 生孩子概率")> _
    <System.ComponentModel.Description("")> _
           Public Property u_bearprobability() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.bearprobability
        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.bearprobability = value
        End Set
    End Property
    <System.ComponentModel.DisplayName("02 生孩子最小年龄")> _
    <System.ComponentModel.Description("")> _
           Public Property u_bearminage() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.bearminage
        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.bearminage = value
        End Set
    End Property
    <System.ComponentModel.DisplayName("03 生孩子最大年龄")> _
    <System.ComponentModel.Description("")> _
           Public Property u_bearmaxage() As UInt32
        Get
            Return Formnobu11pk.a.otherpatch.bearmaxage
        End Get
        Set(ByVal value As UInt32)
            Formnobu11pk.a.otherpatch.bearmaxage = value
        End Set
    End Property
End Class

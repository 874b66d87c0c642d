Namespace VellaRia
''' <summary>
''' Values are implicit and follow declaration order, so SoleProprietor is 0, Partner 1 and
''' Corporation 2, and inserting a member shifts every later value.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
Public Enum BusinessTypeEnum

    SoleProprietor

    Partner

    Corporation
End Enum

<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
Public Enum ProvinceEnum

    ''' <summary>
    ''' Explicit values keep each code's number fixed even if members are reordered.
    ''' </summary>
    AB = 0
    BC = 1
    MB = 2
    NB = 3
    NL = 4
    NS = 5
    NT = 6
    NU = 7
    ''' <summary>
    ''' Bracketed because On is a Visual Basic keyword.
    ''' </summary>
    [ON] = 8
    PE = 9
    QC = 10
    SK = 11
    YT = 12

End Enum
End Namespace

' Part of the host stand-in's parameter object: the auto compute formula (SPS.COM.getAutoComputeResult).
Imports System.Text.RegularExpressions

Partial Public Class HostParameter

    ''' <summary>Replaces each [name] in the formula by the target's custom data value of that name.</summary>
    Public Function cnvAutoComputeFormula(formula As String) As String
        Return Regex.Replace(formula, "\[([^\]]*)\]", Function(m) getCustomDataValue(m.Groups(1).Value))
    End Function

End Class

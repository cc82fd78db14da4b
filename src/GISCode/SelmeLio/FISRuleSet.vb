Namespace GISCode.SelmeLio
''' <summary>
''' The FIS rule set of a SelmeLio change detection: the console caller's name for
''' GCD.ESSAFISClass (call parseFile, then Calculate).
''' </summary>
Public Class FISRuleSet
    Inherits GCD.ESSAFISClass

    ''' <summary>An empty rule set: call parseFile before Calculate.</summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class
End Namespace

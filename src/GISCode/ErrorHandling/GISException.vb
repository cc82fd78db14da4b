Namespace GISCode.ErrorHandling
''' <summary>
''' A problem found in GIS data: how serious it is, what is wrong and how to solve it.
''' </summary>
Public Class GISException
    Inherits Exception

    Public Enum ErrorTypes
        Warning
        CriticalError
    End Enum

    Private m_eType As ErrorTypes
    Private m_sSolution As String

    Public Sub New(ByVal eType As ErrorTypes, ByVal sMessage As String, ByVal sSolution As String)
        MyBase.New(sMessage)
        m_eType = eType
        m_sSolution = sSolution
    End Sub

    Public ReadOnly Property ErrorType() As ErrorTypes
        Get
            Return m_eType
        End Get
    End Property

    Public ReadOnly Property Solution() As String
        Get
            Return m_sSolution
        End Get
    End Property

End Class
End Namespace

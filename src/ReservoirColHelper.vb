' Describes one reservoir metric and derives from its display name the column names, captions and
' typed DataColumns used to hold its values as numbers and as text. Flags read through the
' properties tell callers whether the metric goes in a chart or a grid and whether it is right
' aligned.
Imports System.Data

''' <summary>
''' Store all the info on a single reservoir metric
''' </summary>
Public Class ReservoirColHelper

    Private m_sMetricName As String
    Private m_sUnits As String
    Private m_bIsChart As Boolean
    Private m_bIsGrid As Boolean
    Private m_bRightAligned As Boolean
    Private m_nDataColIndex As Integer
    Private m_nDataAsTextColName As Integer

    Public ReadOnly Property Name() As String
        Get
            Return m_sMetricName
        End Get
    End Property

    ''' <summary>
    ''' Units are appended after trimming only spaces, so "Area" with units " (m2) " gives "Area
    ''' (m2)"; empty or Nothing units give the bare name.
    ''' </summary>
    Public ReadOnly Property NameWithUnits() As String
        Get
            If String.IsNullOrEmpty(m_sUnits) Then
                Return m_sMetricName
            Else
                Return m_sMetricName & " " & m_sUnits.Trim(" "c)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Strips spaces and replaces % with PC, so "Volume %" becomes "VolumePC".
    ''' </summary>
    Public ReadOnly Property DataColumnName() As String
        Get
            Dim sName As String = m_sMetricName.Replace(" ", "")
            Return sName.Replace("%", "PC")
        End Get
    End Property

    Public ReadOnly Property StringDataColumnName() As String
        Get
            Dim sName As String = (Me.DataColumnName & "AsString")
            Return sName.Replace("%", "PC")
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new Double column; the text column below uses the same name plus
    ''' "AsString", so both can sit in one table under the same caption.
    ''' </summary>
    Public ReadOnly Property DataColumn() As DataColumn
        Get
            Dim datacol As New DataColumn(Me.DataColumnName, System.Type.GetType("System.Double"))
            datacol.Caption = Me.NameWithUnits
            Return datacol
        End Get
    End Property

    Public ReadOnly Property DataColumnAsString() As DataColumn
        Get
            Dim datacol As New DataColumn(Me.StringDataColumnName, System.Type.GetType("System.String"))
            datacol.Caption = Me.NameWithUnits
            Return datacol
        End Get
    End Property

    Public ReadOnly Property IsChart() As Boolean
        Get
            Return m_bIsChart
        End Get
    End Property

    Public ReadOnly Property IsGrid() As Boolean
        Get
            Return m_bIsGrid
        End Get
    End Property

    Public ReadOnly Property IsRightAligned() As Boolean
        Get
            Return m_bRightAligned
        End Get
    End Property

    Public Sub New(ByVal sMetricName As String, ByVal bIsChart As Boolean, ByVal bIsGrid As String, ByVal bRightAligned As Boolean, ByVal sUnits As String)
        ' CBool converts the grid flag from text such as "True" or "False" and throws on text it
        ' cannot convert.
        m_sMetricName = sMetricName : m_bIsChart = bIsChart : m_bIsGrid = CBool(bIsGrid) : m_bRightAligned = bRightAligned : m_sUnits = sUnits
    End Sub

End Class

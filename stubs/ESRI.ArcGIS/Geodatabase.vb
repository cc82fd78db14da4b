' Stand-in for ArcGIS's ESRI.ArcGIS.Geometry, ESRI.ArcGIS.Geodatabase and ESRI.ArcGIS.DataSourcesFile:
' shapefile workspaces, feature classes, cursors and features. Not the real library: it hands the
' shapefiles on to GDAL/OGR (Debian libgdal32, through its C API) to read rows, fields and point
' geometry (X, Y, Z) and to add fields and update values.
Imports System.Runtime.InteropServices

Namespace Geometry

    ''' <summary>A shape. Only a point (IPoint) tells more about itself here.</summary>
    Public Interface IGeometry
    End Interface

    Public Interface IPoint
        Inherits IGeometry
        Property X() As Double
        Property Y() As Double
        Property Z() As Double
    End Interface

    ''' <summary>A point; a 2D point has Z = 0.</summary>
    Public Class Point
        Implements IPoint

        Public Property X() As Double Implements IPoint.X
        Public Property Y() As Double Implements IPoint.Y
        Public Property Z() As Double Implements IPoint.Z
    End Class

End Namespace

Namespace Geodatabase

    Public Enum esriFieldType
        esriFieldTypeSmallInteger
        esriFieldTypeInteger
        esriFieldTypeSingle
        esriFieldTypeDouble
        esriFieldTypeString
        esriFieldTypeDate
        esriFieldTypeOID
        esriFieldTypeGeometry
    End Enum

    ''' <summary>Selects features: WhereClause in OGR SQL where syntax; Nothing or empty selects all.</summary>
    Public Interface IQueryFilter
        Property WhereClause() As String
    End Interface

    Public Class QueryFilter
        Implements IQueryFilter

        Public Property WhereClause() As String Implements IQueryFilter.WhereClause
    End Class

    Public Interface IField
        ReadOnly Property Name() As String
        ReadOnly Property Type() As esriFieldType
        ''' <summary>The width of a string field, in characters.</summary>
        ReadOnly Property Length() As Integer
    End Interface

    ''' <summary>A field to add to a feature class.</summary>
    Public Class Field
        Implements IField

        Public Sub New()
        End Sub

        Public Property Name() As String Implements IField.Name
        Public Property Type() As esriFieldType Implements IField.Type
        Public Property Length() As Integer Implements IField.Length
    End Class

    ''' <summary>
    ''' A feature class. Field indexes follow a shapefile's layout in ArcGIS: 0 = "FID", 1 = "Shape",
    ''' 2 and on = the attribute fields in order.
    ''' </summary>
    Public Interface IFeatureClass
        ''' <summary>The layer's name.</summary>
        ReadOnly Property AliasName() As String
        ''' <summary>The index of the field with this name (any case), or -1.</summary>
        Function FindField(ByVal name As String) As Integer
        Sub AddField(ByVal field As IField)
        ''' <summary>The features that pass the filter (Nothing: all of them).</summary>
        Function Search(ByVal filter As IQueryFilter, ByVal recycling As Boolean) As IFeatureCursor
        ''' <summary>As Search, and each feature can be changed and written back with Store.</summary>
        Function Update(ByVal filter As IQueryFilter, ByVal recycling As Boolean) As IFeatureCursor
    End Interface

    Public Interface IFeatureCursor
        ''' <summary>The next feature, or Nothing after the last.</summary>
        Function NextFeature() As IFeature
    End Interface

    Public Interface IFeature
        ''' <summary>A field's value by index: DBNull.Value when unset. Setting changes it in memory.</summary>
        Property Value(ByVal index As Integer) As Object
        ''' <summary>A Point for a point feature, else a shape with nothing more to tell; Nothing when it has none.</summary>
        ReadOnly Property Shape() As Geometry.IGeometry
        ''' <summary>Writes the feature's changed values back (a feature from an Update cursor only).</summary>
        Sub Store()
    End Interface

    Public Interface IWorkspace
    End Interface

    Public Interface IFeatureWorkspace
        Function OpenFeatureClass(ByVal name As String) As IFeatureClass
    End Interface

    Public Interface IWorkspaceFactory
        Function OpenFromFile(ByVal fileName As String, ByVal hWnd As Integer) As IWorkspace
    End Interface

    Public Interface IRasterDataset
    End Interface

End Namespace

Namespace DataSourcesFile

    ''' <summary>Opens a folder of shapefiles as a workspace (IWorkspace and IFeatureWorkspace).</summary>
    Public Class ShapefileWorkspaceFactory
        Implements Geodatabase.IWorkspaceFactory

        Public Function OpenFromFile(ByVal fileName As String, ByVal hWnd As Integer) As Geodatabase.IWorkspace Implements Geodatabase.IWorkspaceFactory.OpenFromFile
            If String.IsNullOrEmpty(fileName) OrElse Not IO.Directory.Exists(fileName) Then
                Throw New IO.DirectoryNotFoundException("The shapefile workspace folder does not exist: " & fileName)
            End If
            Return New ShapefileWorkspace(fileName)
        End Function
    End Class

    Friend Class ShapefileWorkspace
        Implements Geodatabase.IWorkspace, Geodatabase.IFeatureWorkspace

        Private ReadOnly m_folder As String

        Public Sub New(ByVal folder As String)
            m_folder = folder
        End Sub

        ''' <summary>Opens the shapefile of this name ("name" or "name.shp") in the folder.</summary>
        Public Function OpenFeatureClass(ByVal name As String) As Geodatabase.IFeatureClass Implements Geodatabase.IFeatureWorkspace.OpenFeatureClass
            Dim path As String = IO.Path.Combine(m_folder, name)
            If Not path.EndsWith(".shp", StringComparison.OrdinalIgnoreCase) Then path &= ".shp"
            Return New ShapefileFeatureClass(path)
        End Function
    End Class

    ''' <summary>One shapefile, held open by OGR (for update when its files are writable) until collected.</summary>
    Friend Class ShapefileFeatureClass
        Implements Geodatabase.IFeatureClass

        Private m_dataset As IntPtr
        Friend ReadOnly Layer As IntPtr
        Friend ReadOnly Path As String
        ' The attribute fields as OGR has them now: names and OGRFieldType codes, by OGR field index.
        Private m_fieldNames As String()
        Friend FieldTypes As Integer()

        Shared Sub New()
            Ogr.GDALAllRegister()
        End Sub

        Public Sub New(ByVal path As String)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("The shapefile does not exist: " & path, path)
            Me.Path = path
            Dim flags As Integer = Ogr.GDAL_OF_VECTOR Or Ogr.GDAL_OF_VERBOSE_ERROR
            If IsWritable(path) AndAlso IsWritable(IO.Path.ChangeExtension(path, ".dbf")) Then flags = flags Or Ogr.GDAL_OF_UPDATE
            Ogr.CPLErrorReset()
            m_dataset = Ogr.GDALOpenEx(Ogr.ToUtf8(path), flags, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero)
            If m_dataset = IntPtr.Zero Then Throw Ogr.Failure("Opening the shapefile " & path)
            Layer = Ogr.GDALDatasetGetLayer(m_dataset, 0)
            If Layer = IntPtr.Zero Then
                Dim ex As Exception = Ogr.Failure("Reading the layer of the shapefile " & path)
                Ogr.GDALClose(m_dataset)
                m_dataset = IntPtr.Zero
                Throw ex
            End If
            ReadFields()
        End Sub

        Private Shared Function IsWritable(ByVal path As String) As Boolean
            Try
                Using New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
                End Using
                Return True
            Catch ex As IO.IOException
                Return False
            Catch ex As UnauthorizedAccessException
                Return False
            End Try
        End Function

        Private Sub ReadFields()
            Dim defn As IntPtr = Ogr.OGR_L_GetLayerDefn(Layer)
            Dim count As Integer = Ogr.OGR_FD_GetFieldCount(defn)
            Dim names(count - 1) As String
            Dim types(count - 1) As Integer
            For i As Integer = 0 To count - 1
                Dim fieldDefn As IntPtr = Ogr.OGR_FD_GetFieldDefn(defn, i)
                names(i) = Ogr.FromUtf8(Ogr.OGR_Fld_GetNameRef(fieldDefn))
                types(i) = Ogr.OGR_Fld_GetType(fieldDefn)
            Next
            m_fieldNames = names
            FieldTypes = types
        End Sub

        Public ReadOnly Property AliasName() As String Implements Geodatabase.IFeatureClass.AliasName
            Get
                Return Ogr.FromUtf8(Ogr.OGR_L_GetName(Layer))
            End Get
        End Property

        Public Function FindField(ByVal name As String) As Integer Implements Geodatabase.IFeatureClass.FindField
            If String.Equals(name, "FID", StringComparison.OrdinalIgnoreCase) Then Return 0
            If String.Equals(name, "Shape", StringComparison.OrdinalIgnoreCase) Then Return 1
            For i As Integer = 0 To m_fieldNames.Length - 1
                If String.Equals(m_fieldNames(i), name, StringComparison.OrdinalIgnoreCase) Then Return i + 2
            Next
            Return -1
        End Function

        ''' <summary>Adds the field to the shapefile (OGR shortens a name to 10 characters, a string to 254).</summary>
        Public Sub AddField(ByVal field As Geodatabase.IField) Implements Geodatabase.IFeatureClass.AddField
            If FindField(field.Name) >= 0 Then Throw New ArgumentException("The field " & field.Name & " already exists in " & AliasName & ".")
            Dim ogrType As Integer
            Select Case field.Type
                Case Geodatabase.esriFieldType.esriFieldTypeSmallInteger, Geodatabase.esriFieldType.esriFieldTypeInteger
                    ogrType = Ogr.OFTInteger
                Case Geodatabase.esriFieldType.esriFieldTypeSingle, Geodatabase.esriFieldType.esriFieldTypeDouble
                    ogrType = Ogr.OFTReal
                Case Geodatabase.esriFieldType.esriFieldTypeString
                    ogrType = Ogr.OFTString
                Case Geodatabase.esriFieldType.esriFieldTypeDate
                    ogrType = Ogr.OFTDate
                Case Else
                    Throw New ArgumentException("A shapefile cannot take a field of type " & field.Type.ToString() & ".")
            End Select
            Dim fieldDefn As IntPtr = Ogr.OGR_Fld_Create(Ogr.ToUtf8(field.Name), ogrType)
            Try
                If ogrType = Ogr.OFTString AndAlso field.Length > 0 Then Ogr.OGR_Fld_SetWidth(fieldDefn, field.Length)
                Ogr.CPLErrorReset()
                Ogr.Check(Ogr.OGR_L_CreateField(Layer, fieldDefn, 1), "Adding the field " & field.Name & " to " & AliasName)
            Finally
                Ogr.OGR_Fld_Destroy(fieldDefn)
            End Try
            Ogr.Check(Ogr.OGR_L_SyncToDisk(Layer), "Writing " & AliasName & " to disk")
            ReadFields()
        End Sub

        ''' <summary>
        ''' The recycling argument is ignored here and in Update: every cursor hands out a new
        ''' feature object on each NextFeature call. In ArcObjects, a recycling cursor reuses one
        ''' feature object, so its values are overwritten on the next call.
        ''' </summary>
        Public Function Search(ByVal filter As Geodatabase.IQueryFilter, ByVal recycling As Boolean) As Geodatabase.IFeatureCursor Implements Geodatabase.IFeatureClass.Search
            Return OpenCursor(filter, False)
        End Function

        Public Function Update(ByVal filter As Geodatabase.IQueryFilter, ByVal recycling As Boolean) As Geodatabase.IFeatureCursor Implements Geodatabase.IFeatureClass.Update
            Return OpenCursor(filter, True)
        End Function

        ''' <summary>OGR reads a layer in one pass at a time: a new cursor restarts the reading of any earlier one.</summary>
        Private Function OpenCursor(ByVal filter As Geodatabase.IQueryFilter, ByVal forUpdate As Boolean) As Geodatabase.IFeatureCursor
            Dim where As String = If(filter Is Nothing, Nothing, filter.WhereClause)
            If String.IsNullOrWhiteSpace(where) Then where = Nothing
            Ogr.CPLErrorReset()
            Ogr.Check(Ogr.OGR_L_SetAttributeFilter(Layer, Ogr.ToUtf8(where)), "Applying the where clause """ & where & """ to " & AliasName)
            ' Every cursor reads through the one OGR layer, so opening a cursor moves any cursor
            ' already open on this class back to its first feature and puts this where clause on
            ' it. In ArcObjects, each cursor reads on its own.
            Ogr.OGR_L_ResetReading(Layer)
            Return New ShapefileFeatureCursor(Me, forUpdate)
        End Function

        Protected Overrides Sub Finalize()
            If m_dataset <> IntPtr.Zero Then Ogr.GDALClose(m_dataset)
            m_dataset = IntPtr.Zero
            MyBase.Finalize()
        End Sub
    End Class

    ''' <summary>Hands out a new feature each time, whether recycling or not.</summary>
    Friend Class ShapefileFeatureCursor
        Implements Geodatabase.IFeatureCursor

        Private ReadOnly m_class As ShapefileFeatureClass
        Private ReadOnly m_forUpdate As Boolean

        Public Sub New(ByVal featureClass As ShapefileFeatureClass, ByVal forUpdate As Boolean)
            m_class = featureClass
            m_forUpdate = forUpdate
        End Sub

        Public Function NextFeature() As Geodatabase.IFeature Implements Geodatabase.IFeatureCursor.NextFeature
            Ogr.CPLErrorReset()
            Dim handle As IntPtr = Ogr.OGR_L_GetNextFeature(m_class.Layer)
            If handle = IntPtr.Zero Then
                If Ogr.CPLGetLastErrorType() >= Ogr.CE_Failure Then Throw Ogr.Failure("Reading the next feature of " & m_class.AliasName)
                Return Nothing
            End If
            Try
                Return New ShapefileFeature(m_class, handle, m_forUpdate)
            Finally
                Ogr.OGR_F_Destroy(handle)
            End Try
        End Function
    End Class

    ''' <summary>
    ''' A feature's FID, shape and attribute values, copied out of OGR when read (OGR's feature is freed
    ''' at once). Store fetches the feature again by its FID, sets the changed values and writes it.
    ''' </summary>
    Friend Class ShapefileFeature
        Implements Geodatabase.IFeature

        Private ReadOnly m_class As ShapefileFeatureClass
        Private ReadOnly m_forUpdate As Boolean
        Private ReadOnly m_fid As Long
        Private ReadOnly m_shape As Geometry.IGeometry
        Private ReadOnly m_types As Integer()
        Private ReadOnly m_values As Object()
        Private ReadOnly m_changed As New List(Of Integer)

        Public Sub New(ByVal featureClass As ShapefileFeatureClass, ByVal handle As IntPtr, ByVal forUpdate As Boolean)
            m_class = featureClass
            m_forUpdate = forUpdate
            m_fid = Ogr.OGR_F_GetFID(handle)
            m_shape = Ogr.ReadShape(Ogr.OGR_F_GetGeometryRef(handle))
            m_types = featureClass.FieldTypes
            ReDim m_values(m_types.Length - 1)
            For i As Integer = 0 To m_types.Length - 1
                m_values(i) = Ogr.ReadField(handle, i, m_types(i))
            Next
        End Sub

        Public Property Value(ByVal index As Integer) As Object Implements Geodatabase.IFeature.Value
            Get
                If index = 0 Then Return CInt(m_fid)
                If index = 1 Then
                    If m_shape Is Nothing Then Return DBNull.Value
                    Return m_shape
                End If
                CheckIndex(index)
                Return m_values(index - 2)
            End Get
            Set(ByVal value As Object)
                If index = 0 OrElse index = 1 Then Throw New InvalidOperationException("The FID and the Shape of a feature cannot be set here.")
                CheckIndex(index)
                m_values(index - 2) = Ogr.ToFieldValue(value, m_types(index - 2))
                If Not m_changed.Contains(index - 2) Then m_changed.Add(index - 2)
            End Set
        End Property

        Private Sub CheckIndex(ByVal index As Integer)
            If index < 0 OrElse index >= m_values.Length + 2 Then
                Throw New ArgumentOutOfRangeException("index", index, m_class.AliasName & " has no field with this index.")
            End If
        End Sub

        Public ReadOnly Property Shape() As Geometry.IGeometry Implements Geodatabase.IFeature.Shape
            Get
                Return m_shape
            End Get
        End Property

        Public Sub Store() Implements Geodatabase.IFeature.Store
            ' In this stub, a feature from a Search cursor cannot be stored, even one from a
            ' non-recycling cursor. ArcObjects lets Store write back a feature that came from a
            ' non-recycling Search cursor.
            If Not m_forUpdate Then Throw New InvalidOperationException("Only a feature from an Update cursor can be stored.")
            Dim what As String = "Storing feature " & m_fid & " of " & m_class.AliasName
            Ogr.CPLErrorReset()
            Dim handle As IntPtr = Ogr.OGR_L_GetFeature(m_class.Layer, m_fid)
            If handle = IntPtr.Zero Then Throw Ogr.Failure(what)
            Try
                For Each i As Integer In m_changed
                    Ogr.WriteField(handle, i, m_types(i), m_values(i))
                Next
                Ogr.Check(Ogr.OGR_L_SetFeature(m_class.Layer, handle), what)
            Finally
                Ogr.OGR_F_Destroy(handle)
            End Try
            Ogr.Check(Ogr.OGR_L_SyncToDisk(m_class.Layer), what)
            m_changed.Clear()
        End Sub
    End Class

    ''' <summary>A shape that is not a point.</summary>
    Friend NotInheritable Class ShapefileGeometry
        Implements Geometry.IGeometry
    End Class

    ''' <summary>The parts of GDAL/OGR's C API used here, and the conversions between OGR and .NET.</summary>
    Friend Module Ogr
        Private Const Gdal As String = "libgdal.so.32"

        Public Const GDAL_OF_UPDATE As Integer = &H1
        Public Const GDAL_OF_VECTOR As Integer = &H4
        Public Const GDAL_OF_VERBOSE_ERROR As Integer = &H40
        Public Const CE_Failure As Integer = 3
        Public Const OFTInteger As Integer = 0
        Public Const OFTReal As Integer = 2
        Public Const OFTString As Integer = 4
        Public Const OFTDate As Integer = 9
        Public Const OFTDateTime As Integer = 11
        Public Const OFTInteger64 As Integer = 12
        Private Const wkbPoint As Integer = 1

        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub GDALAllRegister()
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALOpenEx(ByVal path As Byte(), ByVal flags As Integer, ByVal drivers As IntPtr, ByVal options As IntPtr, ByVal siblings As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub GDALClose(ByVal dataset As IntPtr)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALDatasetGetLayer(ByVal dataset As IntPtr, ByVal index As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub CPLErrorReset()
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function CPLGetLastErrorType() As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function CPLGetLastErrorMsg() As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_GetName(ByVal layer As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_GetLayerDefn(ByVal layer As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_SetAttributeFilter(ByVal layer As IntPtr, ByVal where As Byte()) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_L_ResetReading(ByVal layer As IntPtr)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_GetNextFeature(ByVal layer As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_GetFeature(ByVal layer As IntPtr, ByVal fid As Long) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_SetFeature(ByVal layer As IntPtr, ByVal feature As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_CreateField(ByVal layer As IntPtr, ByVal fieldDefn As IntPtr, ByVal approxOK As Integer) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_SyncToDisk(ByVal layer As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_FD_GetFieldCount(ByVal defn As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_FD_GetFieldDefn(ByVal defn As IntPtr, ByVal index As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_Fld_Create(ByVal name As Byte(), ByVal type As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_Fld_Destroy(ByVal fieldDefn As IntPtr)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_Fld_GetNameRef(ByVal fieldDefn As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_Fld_GetType(ByVal fieldDefn As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_Fld_SetWidth(ByVal fieldDefn As IntPtr, ByVal width As Integer)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_F_Destroy(ByVal feature As IntPtr)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_GetFID(ByVal feature As IntPtr) As Long
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_GetGeometryRef(ByVal feature As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_IsFieldSetAndNotNull(ByVal feature As IntPtr, ByVal index As Integer) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_GetFieldAsInteger(ByVal feature As IntPtr, ByVal index As Integer) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_GetFieldAsDouble(ByVal feature As IntPtr, ByVal index As Integer) As Double
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_GetFieldAsString(ByVal feature As IntPtr, ByVal index As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_GetFieldAsDateTime(ByVal feature As IntPtr, ByVal index As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer, ByRef tzFlag As Integer) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_F_SetFieldNull(ByVal feature As IntPtr, ByVal index As Integer)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_F_SetFieldInteger(ByVal feature As IntPtr, ByVal index As Integer, ByVal value As Integer)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_F_SetFieldDouble(ByVal feature As IntPtr, ByVal index As Integer, ByVal value As Double)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_F_SetFieldString(ByVal feature As IntPtr, ByVal index As Integer, ByVal value As Byte())
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_F_SetFieldDateTime(ByVal feature As IntPtr, ByVal index As Integer, ByVal year As Integer, ByVal month As Integer, ByVal day As Integer, ByVal hour As Integer, ByVal minute As Integer, ByVal second As Integer, ByVal tzFlag As Integer)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_G_GetGeometryType(ByVal geom As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_GT_Flatten(ByVal type As Integer) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_G_GetX(ByVal geom As IntPtr, ByVal index As Integer) As Double
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_G_GetY(ByVal geom As IntPtr, ByVal index As Integer) As Double
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_G_GetZ(ByVal geom As IntPtr, ByVal index As Integer) As Double
        End Function

        ''' <summary>A NUL-terminated UTF-8 string for OGR (Nothing stays a null pointer).</summary>
        Function ToUtf8(ByVal s As String) As Byte()
            If s Is Nothing Then Return Nothing
            Return Text.Encoding.UTF8.GetBytes(s & ChrW(0))
        End Function

        Function FromUtf8(ByVal p As IntPtr) As String
            If p = IntPtr.Zero Then Return Nothing
            Dim length As Integer = 0
            While Marshal.ReadByte(p, length) <> 0
                length += 1
            End While
            Dim bytes(length - 1) As Byte
            Marshal.Copy(p, bytes, 0, length)
            Return Text.Encoding.UTF8.GetString(bytes)
        End Function

        ''' <summary>Raises an exception with OGR's last message when err is not OGRERR_NONE.</summary>
        Sub Check(ByVal err As Integer, ByVal what As String)
            If err <> 0 Then Throw Failure(what & " (OGR error " & err & ")")
        End Sub

        Function Failure(ByVal what As String) As Exception
            Dim message As String = FromUtf8(CPLGetLastErrorMsg())
            If String.IsNullOrEmpty(message) Then Return New Exception(what & " failed.")
            Return New Exception(what & " failed: " & message)
        End Function

        ''' <summary>A Point for a point (2D or 3D), a ShapefileGeometry for any other shape, Nothing for none.</summary>
        Function ReadShape(ByVal geom As IntPtr) As Geometry.IGeometry
            If geom = IntPtr.Zero Then Return Nothing
            ' Any shape that is not a point becomes an empty ShapefileGeometry, which keeps no
            ' vertices, parts or extent. ArcObjects gives back the full polyline, polygon or
            ' multipoint.
            If OGR_GT_Flatten(OGR_G_GetGeometryType(geom)) <> wkbPoint Then Return New ShapefileGeometry()
            Return New Geometry.Point With {.X = OGR_G_GetX(geom, 0), .Y = OGR_G_GetY(geom, 0), .Z = OGR_G_GetZ(geom, 0)}
        End Function

        ''' <summary>
        ''' A field's value as .NET has it: Integer, Double (also for OGR's 64-bit integers, the wide
        ''' numbers of a shapefile), Date, else String; DBNull.Value when unset.
        ''' </summary>
        Function ReadField(ByVal feature As IntPtr, ByVal index As Integer, ByVal type As Integer) As Object
            If OGR_F_IsFieldSetAndNotNull(feature, index) = 0 Then Return DBNull.Value
            Select Case type
                Case OFTInteger
                    Return OGR_F_GetFieldAsInteger(feature, index)
                Case OFTReal, OFTInteger64
                    Return OGR_F_GetFieldAsDouble(feature, index)
                Case OFTDate, OFTDateTime
                    Dim year, month, day, hour, minute, second, tzFlag As Integer
                    If OGR_F_GetFieldAsDateTime(feature, index, year, month, day, hour, minute, second, tzFlag) = 0 OrElse
                       year < 1 OrElse month < 1 OrElse day < 1 Then Return DBNull.Value
                    Return New Date(year, month, day, hour, minute, second)
                Case Else
                    Return FromUtf8(OGR_F_GetFieldAsString(feature, index))
            End Select
        End Function

        ''' <summary>A value set on a feature, converted as ReadField would give it back.</summary>
        Function ToFieldValue(ByVal value As Object, ByVal type As Integer) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            Select Case type
                Case OFTInteger
                    Return CInt(value)
                Case OFTReal, OFTInteger64
                    Return CDbl(value)
                Case OFTDate, OFTDateTime
                    Return CDate(value)
                Case Else
                    Return CStr(value)
            End Select
        End Function

        Sub WriteField(ByVal feature As IntPtr, ByVal index As Integer, ByVal type As Integer, ByVal value As Object)
            If TypeOf value Is DBNull Then
                OGR_F_SetFieldNull(feature, index)
                Return
            End If
            Select Case type
                Case OFTInteger
                    OGR_F_SetFieldInteger(feature, index, CInt(value))
                Case OFTReal, OFTInteger64
                    OGR_F_SetFieldDouble(feature, index, CDbl(value))
                Case OFTDate, OFTDateTime
                    Dim d As Date = CDate(value)
                    OGR_F_SetFieldDateTime(feature, index, d.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second, 0)
                Case Else
                    OGR_F_SetFieldString(feature, index, ToUtf8(CStr(value)))
            End Select
        End Sub
    End Module

End Namespace

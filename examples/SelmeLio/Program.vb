' The RBT caller's part of the SelmeLio change detection, and no more:
'   SelmeLio.exe <change detection XML> <new visit folder> <old visit folder> <output folder>
' The XML's change_detection node configures the change detection (see changedetection.xml). A
' visit folder is named after the visit, starting with its field season year (2012_...), and holds
' DEM.tif, TopoPoints.shp (point codes in a field "Code": BF, TB...), ChannelUnits.shp (fields
' UNIT_NUMBE, Tier1, Tier2), WettedExtent.shp and SurveyExtent.shp. The results go to results.xml
' in the output folder, the progress to log.xml there.
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length <> 4 Then
            Console.WriteLine("SelmeLio.exe <change detection XML> <new visit folder> <old visit folder> <output folder>")
            Return 2
        End If
        For i As Integer = 1 To 3
            args(i) = Path.GetFullPath(args(i))
        Next
        Directory.CreateDirectory(args(3))
        Dim nResult As Integer = 0
        Using xmlResults As New XmlTextWriter(Path.Combine(args(3), "results.xml"), Text.Encoding.UTF8), xmlLog As New XmlTextWriter(Path.Combine(args(3), "log.xml"), Text.Encoding.UTF8)
            xmlResults.Formatting = Formatting.Indented
            xmlResults.WriteStartElement("results")
            xmlLog.WriteStartElement("log")
            Try
                Dim config As New XmlDocument
                config.Load(args(0))
                Dim root As XmlElement = config.DocumentElement
                RBTEngine.Log = xmlLog
                RBTEngine.Config.ESRIProductCode = ESRI.ArcGIS.ProductCode.esriProductCodeDesktop
                If root.HasAttribute("point_density_kernel") Then RBTEngine.Config.ErrorRasterPointDensityKernel = Double.Parse(root.GetAttribute("point_density_kernel"), Globalization.CultureInfo.InvariantCulture)

                Dim changeDetection As New SelmeLioChangeDetection(root.SelectSingleNode("change_detection"), xmlLog)
                If changeDetection.Calculate Then
                    changeDetection.ChangeDetection(root.GetAttribute("site"), LoadVisit(args(1)), LoadVisit(args(2)), SelmeLioChangeDetectionType.TZero, New DirectoryInfo(args(3)), New GCDPluggin.GISCode.GCD.DoDHistogramViewerClass, xmlResults)
                End If
            Catch ex As Exception
                Dim e As Exception = ex
                Do While e IsNot Nothing
                    Console.Error.WriteLine(e.Message)
                    For Each key As Object In e.Data.Keys
                        Console.Error.WriteLine("  " & key.ToString & ": " & Convert.ToString(e.Data(key)))
                    Next
                    e = e.InnerException
                Loop
                nResult = 1
            End Try
            xmlLog.WriteEndElement()
            xmlResults.WriteEndElement()
        End Using
        Return nResult
    End Function

    Private Function LoadVisit(ByVal sFolder As String) As Visit
        Dim aVisit As New Visit With {.Name = New DirectoryInfo(sFolder).Name}
        Integer.TryParse(aVisit.Name.Substring(0, Math.Min(4, aVisit.Name.Length)), aVisit.FieldSeason)
        With aVisit.TopoData
            .DEM = New Raster(Path.Combine(sFolder, "DEM.tif"))
            .TopoPoints = New TopoPoints(Path.Combine(sFolder, "TopoPoints.shp"), "Code", "BF", "TB", 3, 1, 20)
            .ChannelUnitsClipped = New PolygonDataSource(Path.Combine(sFolder, "ChannelUnits.shp"))
            .WettedExtent = New PolygonDataSource(Path.Combine(sFolder, "WettedExtent.shp"))
            .SurveyExtent = New PolygonDataSource(Path.Combine(sFolder, "SurveyExtent.shp"))
            Dim nUnit As Integer = .ChannelUnitsClipped.FindField("UNIT_NUMBE")
            Dim nTier1 As Integer = .ChannelUnitsClipped.FindField("Tier1")
            Dim nTier2 As Integer = .ChannelUnitsClipped.FindField("Tier2")
            Dim pCursor As ESRI.ArcGIS.Geodatabase.IFeatureCursor = .ChannelUnitsClipped.FeatureClass.Search(Nothing, False)
            Dim pUnit As ESRI.ArcGIS.Geodatabase.IFeature = pCursor.NextFeature
            Do Until pUnit Is Nothing
                .ChannelUnitList(CInt(pUnit.Value(nUnit))) = New ChannelUnit With {.Tier1 = pUnit.Value(nTier1), .Tier2 = pUnit.Value(nTier2)}
                pUnit = pCursor.NextFeature
            Loop
        End With
        Return aVisit
    End Function

End Module

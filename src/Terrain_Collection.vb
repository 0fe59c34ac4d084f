' Keeps the terrain entries in a Hashtable keyed by each entry's Key and stores them in an XML
' file under the application base directory. It also exports them as a 256-slot color table and a
' swatch file under the working directory. Load fills the table and raises TerrainChanged, and the
' indexer setter raises it too, but edits through TerrainList do not. The helper properties read a
' single field from one entry by its key.
Imports System
Imports System.Xml
Imports System.Text
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging

Public Class Terrain_Collection
    ' This class hold all of the information about the groups
    ' and is battery backed when it is saved to a XML file.

#Region " Constructor "
    Public Sub New()
        ' BaseDirectory already ends with a separator; the exports use the working directory,
        ' which need not match.
        m_Filename = String.Format("{0}Data\System\Terrain.xml", AppDomain.CurrentDomain.BaseDirectory)
    End Sub
#End Region

#Region " Events and Event Handlers - Terrain_Collection "
    Public Event TerrainChanged As EventHandler
#End Region

#Region " Attributes - Terrain_Collection "

    Private m_TerrainList As New Hashtable
    Private m_Filename As String

#End Region

#Region " Properties - Terrain_Collection "
    Public ReadOnly Property TerrainList() As Hashtable
        Get
            Return Me.m_TerrainList
        End Get
    End Property

    ''' <summary>
    ''' An absent key returns Nothing, and setting adds or replaces the entry. An Integer index
    ''' matches only keys stored as Integers of equal value.
    ''' </summary>
    Default Public Property GetTerrain( ByVal Index As Integer ) As Terrain
        Get
            Return Me.m_TerrainList( Index )
        End Get
        Set(ByVal Value As Terrain)
            Me.m_TerrainList(Index) = Value
            RaiseEvent TerrainChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public ReadOnly Property GetTileID( ByVal Index As Integer) As Int16
        Get
            ' CType of a missing entry gives Nothing, so reading Tile_ID for an absent key throws
            ' NullReferenceException; GetTileImage behaves the same way.
            Return CType(Me.m_TerrainList(Index), Terrain).Tile_ID
        End Get
    End Property

    Public ReadOnly Property GetTileImage( ByVal Index As Integer) As Drawing.Bitmap
        Get
            Return CType(Me.m_TerrainList(Index), Terrain).TileImage
        End Get
    End Property
#End Region

#Region " Methods - Terrain_Collection "

    Public Sub Save()

        Try
            ' Creates or overwrites the file; entries are written in Hashtable order rather than
            ' by key.
            Dim xmlw As New Xml.XmlTextWriter(m_Filename, Text.Encoding.UTF8)
            xmlw.Indentation = 2
            xmlw.Formatting = Xml.Formatting.Indented

            ' Start writing to file
            xmlw.WriteStartDocument()
            xmlw.WriteStartElement("Terrains")

            Dim Terrain_Info As Terrain
            For Each Terrain_Info In Me.m_TerrainList.Values
                Terrain_Info.Save(xmlw)
            Next

            xmlw.WriteEndElement()
            xmlw.WriteEndDocument()
            xmlw.Close()

        Catch ex As Exception
            Throw New ApplicationException("Can't Save Terrain File.", ex)
        End Try
    End Sub

    Public Sub Load()
        Dim xmlDoc As New XmlDocument

        Try
            ' Parsing happens before Clear, so an unreadable file keeps the existing terrains; an
            ' error partway through the loop leaves a partial table and no event.
            xmlDoc.Load(m_Filename)

            ' Load the XML into the ArrayLists
            Me.m_TerrainList.Clear()

            Dim xmlTerrains As XmlElement
            Dim xmlTerrain As XmlElement
            Dim Terrain As Terrain

            For Each xmlTerrains In xmlDoc.SelectNodes("Terrains")
                For Each xmlTerrain In xmlTerrains.SelectNodes("Terrain")
                    Terrain = New Terrain(xmlTerrain)

                    ' A repeated Key makes Add throw, reported through the wrapped
                    ' ApplicationException.
                    Me.m_TerrainList.Add(Terrain.Key, Terrain)
                Next
            Next

            RaiseEvent TerrainChanged(Me, New EventArgs)

        Catch ex As Exception
            Throw New ApplicationException("Can't Load Terrain File.", ex)
        End Try
    End Sub

    Public Sub SaveACT()
        Dim ACTFile As String = String.Format("{0}/Data/Photoshop/Terrain.ACT", Directory.GetCurrentDirectory)
        Dim oFSs As New FileStream(ACTFile, FileMode.Create)
        Dim oWriter As New BinaryWriter(oFSs)

        Dim b As Byte = 0
        Dim i As Integer = 0
        ' Writes 256 RGB triples, 768 bytes in total, so key i lands in slot i and gaps are filled
        ' with black.
        For i = 0 To 255
            If m_TerrainList(i) Is Nothing Then
                oWriter.Write(b)
                oWriter.Write(b)
                oWriter.Write(b)
            Else
                CType(m_TerrainList.Item(i), Terrain).SaveACT(oWriter)
            End If
        Next

        oWriter.Close()
        oFSs.Close()
    End Sub

    Public Sub SaveACO()
        ' The count is a 16-bit word, so a full palette of 256 entries fits. The header matches
        ' the records only when every key lies in 0 to 255.
        Dim Total As UShort = Convert.ToUInt16(Me.m_TerrainList.Count)

        Dim ACOFile As String = String.Format("{0}/Data/Photoshop/Terrain.ACO", Directory.GetCurrentDirectory)
        Dim oFSs As New FileStream(ACOFile, FileMode.Create)
        Dim oWriter As New BinaryWriter(oFSs)

        ' Write Version
        Dim b As Byte = 0
        oWriter.Write(b)
        b = 1
        oWriter.Write(b)

        ' Write Total
        b = Total >> 8
        ' High byte first: a count of 300 writes 1 here and 44 next (0x012C).
        oWriter.Write(b)
        b = Total And &HFF
        oWriter.Write(b)

        Dim i As Integer
        For i = 0 To 255
            If Not m_TerrainList.Item(i) Is Nothing Then
                ' The two zero bytes make up the record's color-space word before the terrain
                ' writes its components.
                b = 0
                oWriter.Write(b)
                b = 0
                oWriter.Write(b)
                CType(Me.m_TerrainList.Item(i), Terrain).SaveACO(oWriter)
            End If
        Next

        ' Write Version
        b = 0
        ' The version 2 section repeats the count and the same records, this time written by
        ' SaveACOText.
        oWriter.Write(b)
        b = 2
        oWriter.Write(b)

        ' Write Total
        b = Total >> 8
        oWriter.Write(b)
        b = Total And &HFF
        oWriter.Write(b)

        Dim j As Integer
        For j = 0 To 255
            If Not m_TerrainList.Item(j) Is Nothing Then
                b = 0
                oWriter.Write(b)
                b = 0
                oWriter.Write(b)
                CType(Me.m_TerrainList.Item(j), Terrain).SaveACOText(oWriter)
            End If
        Next

        oWriter.Close()
        oFSs.Close()
    End Sub

#End Region

End Class

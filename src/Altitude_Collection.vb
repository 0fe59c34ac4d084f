' Keeps the altitude entries in a Hashtable keyed by each entry's Key and stores them in an XML
' file under the application base directory. It also exports them as a 256-slot color table and a
' swatch file under the working directory. Load must fill the table before the indexer or the
' exports find anything, and each element is read and written by Altitude itself. The indexer
' setter and Load raise AltitudeChanged, while edits made through AltitudeList raise nothing.
Imports System
Imports System.Xml
Imports System.Text
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging


Public Class Altitude_Collection
    ' This class hold all of the information about the altitudes
    ' and is battery backed when it is saved to a XML file.

#Region " Constructor "
    Public Sub New()
        ' BaseDirectory ends with a separator, so the relative part is appended directly; the
        ' exports below build their paths from the working directory instead, which can be a
        ' different folder.
        m_Filename = String.Format("{0}Data\System\Altitude.xml", AppDomain.CurrentDomain.BaseDirectory)
    End Sub
#End Region

#Region " Events and Event Handlers - Altitude_Collection "
    Public Event AltitudeChanged As EventHandler

#End Region

#Region " Attributes - Altitude_Collection "

    Private m_AltitudeList As Hashtable = New Hashtable
    Private m_Filename As String

#End Region

#Region " Properties - Altitude_Collection "
    Public ReadOnly Property AltitudeList() As Hashtable
        Get
            Return m_AltitudeList
        End Get
    End Property

    ''' <summary>
    ''' The Hashtable getter yields Nothing for an absent key, and the setter adds or replaces. A
    ''' boxed Integer key matches only entries whose Key was stored as an Integer of the same value.
    ''' </summary>
    Default Public Property GetAltitude(ByVal Index As Integer) As Altitude
        Get
            Return m_AltitudeList(Index)
        End Get
        Set(ByVal Value As Altitude)
            m_AltitudeList(Index) = Value
            RaiseEvent AltitudeChanged(Me, New EventArgs)
        End Set
    End Property

#End Region

#Region " Methods - Altitude_Collection "

    Public Sub Save()
        Try
            ' The writer creates or overwrites the file, and entries come out in Hashtable
            ' enumeration order, not key order.
            Dim xmlw As New Xml.XmlTextWriter(m_Filename, Text.Encoding.UTF8)
            xmlw.Indentation = 2
            xmlw.Formatting = Xml.Formatting.Indented

            ' Start writing to file
            xmlw.WriteStartDocument()
            xmlw.WriteStartElement("Altitudes")

            Dim Altitude_Info As Altitude
            For Each Altitude_Info In m_AltitudeList.Values
                Altitude_Info.Save(xmlw)
            Next

            xmlw.WriteEndElement()
            xmlw.WriteEndDocument()
            xmlw.Close()

        Catch ex As Exception
            Throw New ApplicationException("Can't Save Altitude File.", ex)
        End Try
    End Sub

    Public Sub Load()
        Dim xmlDoc As New XmlDocument

        Try
            ' The document is parsed before Clear, so a missing or malformed file leaves the
            ' current entries untouched; a failure inside the loop leaves the table partly filled
            ' and raises no event.
            xmlDoc.Load(m_Filename)

            ' Load the XML into the ArrayLists
            m_AltitudeList.Clear()

            Dim xmlAltitudes As XmlElement
            Dim xmlAltitude As XmlElement
            Dim Altitude As Altitude

            For Each xmlAltitudes In xmlDoc.SelectNodes("Altitudes")
                For Each xmlAltitude In xmlAltitudes.SelectNodes("Altitude")
                    Altitude = New Altitude(xmlAltitude)
                    ' Add throws on a duplicate Key, which reaches the caller as the wrapped
                    ' ApplicationException.
                    m_AltitudeList.Add(Altitude.Key, Altitude)
                Next
            Next

            RaiseEvent AltitudeChanged(Me, New EventArgs)

        Catch ex As Exception
            Throw New ApplicationException("Can't Load Altitude File.", ex)
        End Try

    End Sub

    Public Sub SaveACT()
        Dim ACTFile As String = String.Format("{0}/Data/Photoshop/Altitude.ACT", Directory.GetCurrentDirectory)
        Dim oFSs As New FileStream(ACTFile, FileMode.Create)
        Dim oWriter As New BinaryWriter(oFSs)

        Dim b As Byte = 0
        Dim i As Integer = 0
        ' Always writes exactly 256 RGB triples (768 bytes), so slot i holds key i and any missing
        ' key becomes black, 0,0,0.
        For i = 0 To 255
            If m_AltitudeList(i) Is Nothing Then
                oWriter.Write(b)
                oWriter.Write(b)
                oWriter.Write(b)
            Else
                CType(m_AltitudeList.Item(i), Altitude).SaveACT(oWriter)
            End If
        Next
        oWriter.Close()
        oFSs.Close()
    End Sub

    Public Sub SaveACO()
        ' The count is a 16-bit word, so a full palette of 256 entries fits. Total counts every
        ' entry while the loops write only keys 0 to 255, so the header matches the records only
        ' when every key is in that range.
        Dim Total As UShort = Convert.ToUInt16(m_AltitudeList.Count)

        Dim ACOFile As String = String.Format("{0}/Data/Photoshop/Altitude.ACO", Directory.GetCurrentDirectory)
        Dim oFSs As New FileStream(ACOFile, FileMode.Create)
        Dim oWriter As New BinaryWriter(oFSs)

        ' Write Version
        Dim b As Byte = 0
        oWriter.Write(b)
        b = 1
        oWriter.Write(b)

        ' Write Total
        b = Total >> 8
        ' The count goes out big-endian: 200 entries gives a high byte of 0 here and a low byte of
        ' 200 (0xC8) next.
        oWriter.Write(b)
        b = Total And &HFF
        oWriter.Write(b)

        Dim i As Integer
        For i = 0 To 255
            If Not m_AltitudeList.Item(i) Is Nothing Then
                ' Each record starts with a two-byte color-space word of 0, then the entry writes
                ' its own components.
                b = 0
                oWriter.Write(b)
                b = 0
                oWriter.Write(b)
                CType(m_AltitudeList.Item(i), Altitude).SaveACO(oWriter)
            End If
        Next

        ' Write Version
        b = 0
        ' A second section with version 2 and the same count follows, repeating the same keys in
        ' the same order through SaveACOText.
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
            If Not m_AltitudeList.Item(j) Is Nothing Then
                b = 0
                oWriter.Write(b)
                b = 0
                oWriter.Write(b)
                CType(m_AltitudeList.Item(j), Altitude).SaveACOText(oWriter)
            End If
        Next

        oWriter.Close()
        oFSs.Close()
    End Sub
#End Region

End Class

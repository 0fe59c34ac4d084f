' Maps string keys to Transition objects loaded from an XML file's Trans/TransInfo elements and
' carries a free-text Description. The file constructor builds the whole table at once, and the
' indexer setter raises Transition_CollectionChanged.
Imports System
Imports System.Xml
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Collections
Imports System.Windows.Forms

Public Class Transition_Collection
	' This class holds all the Transition classes to become the transition collection.

#Region " Events - Transition_Collection "
	Public Event Transition_CollectionChanged As EventHandler
#End Region

#Region " Attributes - Transition_Collection "
	Private m_Description As String
	Private m_TransitionList As Hashtable = New Hashtable

#End Region

#Region " Properties - Transition_Collection "
	''' <summary>
	''' The Category and Description attributes group and caption this property in a property grid.
	''' </summary>
	<Category("Description"), _
	 Description("A brief description of this transition type.")> _
	Public Property Description() As String
		Get
			Return m_Description
		End Get
		Set(ByVal Value As String)
			m_Description = Value
		End Set
	End Property

	''' <summary>
	''' An unknown key returns Nothing, and setting adds or replaces before raising the event.
	''' </summary>
	Default Public Property TransitionObject(ByVal Key As String) As Transition
		Get
			Return CType(m_TransitionList(Key), Transition)
		End Get
		Set(ByVal Value As Transition)
			Me.m_TransitionList(Key) = Value
			RaiseEvent Transition_CollectionChanged(Me, New System.EventArgs)
		End Set
	End Property

	Public ReadOnly Property TransitionList() As Hashtable
		Get
			Return Me.m_TransitionList
		End Get
	End Property
#End Region

#Region " Constructors - Transition_Collection "
	Public Sub New()
		MyBase.New()
	End Sub

	''' <summary>
	''' Each TransInfo becomes a Transition keyed by its ToString text; a duplicate text makes Add
	''' throw, surfacing as the wrapped ApplicationException. No change event is raised here.
	''' </summary>
	Public Sub New(ByVal iFilename As String)
		MyBase.New()
		Dim xmlDoc As New XmlDocument

		Try
			xmlDoc.Load(iFilename)

			' Load the XML into the ArrayLists
			Me.m_TransitionList.Clear()

			Dim xmlTrans As XmlElement
			Dim oTransition As Transition

			For Each xmlTrans In xmlDoc.SelectNodes("Trans/TransInfo")
				oTransition = New Transition(xmlTrans)
				Me.m_TransitionList.Add(oTransition.ToString, oTransition)
			Next

		Catch ex As Exception
			Throw New ApplicationException("Can't Load Transition File.", ex)
		End Try
	End Sub
#End Region

End Class

Option Strict On
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports System.IO

Namespace DAL
    ''' <summary>
    ''' Provides a top-level table that serves as the container for the <see cref="System.Data.DataTable"/> objects.
    ''' </summary>
    ''' <remarks>
    ''' Provides enhanced methods and properties over the regular <see cref="System.Data.DataSet"/> class. 
    ''' First, a public (and thus bindable) property is provided through which to both get and set the schema.
    ''' Second, methods and properties are provided for working with the underlying XML. 
    ''' </remarks>
    <CLSCompliant(True)> _
    Public Class EnhancedDataSet
        Inherits DataSet

#Region "Constructors" ' =======================================================

        ''' <summary>
        ''' Creates a new instance of an empty BriroZo DataSet.
        ''' </summary>
        ''' <remarks> This constructor is recommended for loading a DataSet from a file or stream. Here is a simple example of
        ''' how to load a .xml into a DataSet:<code> ds.ReadXML(File.Open("c:\path.xml")) </code></remarks>
        ''' <seealso cref="DataSet(System.String)">The DataSet(ByVal name As String) Constructor</seealso> 
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Creates a new instance of an empty BriroZo DataSet with the specified DataSet <paramref name="dataSetName"/>.
        ''' </summary>
        ''' <param name="dataSetName">The DataSet name</param>
        ''' <remarks> This constructor is recommended if you are assembling a DataSet programmatically.</remarks>
        ''' <seealso cref="DataSet()">The DataSet() Constructor</seealso> 
        Public Sub New(ByVal dataSetName As String)
            MyBase.New(dataSetName)
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the BriroZo.DAL.EnhancedDataSet class with the specified serialization data.
        ''' </summary>
        ''' <param name="info">Contains the information to deserialize the DataSet.</param>
        ''' <param name="context">Contains the source and destination of the serialized stream which is to be deserialized. </param>
        Public Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
            ' A derived DataSet needs this signature so that serialized instances can be rebuilt
            ' as EnhancedDataSet.
            MyBase.New(info, context)
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the BriroZo.DAL.EnhancedDataSet class with the specified serialization data and further specifies whether or not to load just the data or the schema as well.
        ''' </summary>
        ''' <param name="info">Contains the information to deserialize the DataSet.</param>
        ''' <param name="context">Contains the source and destination of the serialized stream which is to be deserialized.</param>
        ''' <param name="ConstructSchema">If true, the schema is also loaded. </param>
        Public Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext, ByVal ConstructSchema As Boolean)
            ' ConstructSchema is passed through unchanged; with False, the base class does not
            ' rebuild the schema from the serialized data.
            MyBase.New(info, context, ConstructSchema)
        End Sub


#End Region

#Region "Properties"  ' =======================================================

        ''' <summary>
        ''' Sets the XML schema for this DataSet.
        ''' </summary>
        ''' <value>A string containing the xml.</value>
        ''' <remarks>This clearly provides the same functionality as both .ReadXML and GetXML
        ''' but is MUCH easier to use.</remarks>
        ''' <seealso cref="SetXML(String)" />
        <EditorBrowsable(EditorBrowsableState.Always), _
        Browsable(False), _
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Property XML() As String
            Get
                ' The getter returns the data without a schema. Round-tripping through this
                ' property therefore needs the schema to be defined beforehand.
                Return GetXml()
            End Get
            Set(ByVal value As String)
                ' The setter reads with IgnoreSchema, so the XML can only fill tables and columns
                ' that already exist in this set. Data that does not match the existing schema is
                ' discarded.
                SetXML(value)
            End Set
        End Property

#End Region

#Region "Methods (2)" ' ------------------------------------------------------------


#Region "Instance (4)"


        '================================================
        ' Storing
        '================================================

        ''' <summary>
        ''' Writes the schema of this DataSet with its current data to the specified System.IO.TextWriter,
        ''' using the specified System.Data.XmlWriteMode value.
        ''' </summary>
        ''' <param name="mode">One of the System.Data.XmlWriteMode values.</param>
        ''' <returns>The XML schema, as provided by the specified mode.</returns>
        ''' <remarks></remarks>
        ''' <seealso cref="DataSet.WriteXml(System.IO.TextWriter, System.Data.XmlWriteMode)" />
        Public Overloads Function GetXml(ByVal mode As XmlWriteMode) As String
            Dim XMLSW As New StringWriter
            ' The text matches the mode: WriteSchema includes an inline schema, while IgnoreSchema
            ' writes only the data.
            WriteXml(XMLSW, mode)
            Return XMLSW.ToString
        End Function

        ''' <summary>
        ''' Reads an XML schema into the DataSet using System.TextReader.
        ''' </summary>
        ''' <param name="XML">The XML schema to load.</param>
        ''' <remarks></remarks>
        ''' <seealso cref="DataSet.ReadXml(System.IO.TextReader, System.Data.XmlReadMode)" />
        Public Overloads Sub SetXML(ByVal XML As String)
            ' The default here matches the XML property: any inline schema is ignored.
            SetXML(XML, XmlReadMode.IgnoreSchema)
        End Sub

        ''' <summary>
        ''' Reads an XML schema into the DataSet using System.TextReader and a System.Data.XmlReadMode <paramref name="mode"/>.
        ''' </summary>
        ''' <param name="XML">The XML schema to load.</param>
        ''' <param name="mode">One of the System.Data.XmlReadMode values.</param>
        ''' <remarks></remarks>
        ''' <seealso cref="DataSet.ReadXml(System.IO.TextReader, System.Data.XmlReadMode)" />
        Public Overloads Sub SetXML(ByVal XML As String, ByVal mode As XmlReadMode)
            'Load it, with Schema. pump in the data
            Dim XMLSR As New StringReader(XML)
            ' ReadXml adds to the set and does not clear it first. Assigning XML twice can
            ' therefore accumulate rows; call Clear beforehand to replace the contents.
            ReadXml(XMLSR, mode)
        End Sub


#End Region


#Region "Shared"

        '============================================
        ' Storing
        '============================================

        ''' <summary>
        ''' Writes the schema of the specified <see cref="DataSet"/>, including its current data.
        ''' </summary>
        ''' <param name="DataSet">The Dataset to structure.</param>
        ''' <returns>The XML schema, as provided by the DataSet.</returns> 
        ''' <remarks></remarks>
        ''' <seealso cref="DataSet.WriteXml(System.IO.TextWriter, System.Data.XmlWriteMode)" />
        Public Overloads Shared Function GetXml(ByVal DataSet As DataSet) As String
            ' The name is qualified so the shared two-argument overload is called, not the
            ' instance GetXml(mode).
            Return EnhancedDataSet.GetXml(DataSet, XmlWriteMode.IgnoreSchema)
        End Function

        ''' <summary>
        ''' Writes the schema of the specified <see cref="DataSet"/> with its current data to the specified System.IO.TextWriter, using the specified System.Data.XmlWriteMode value.
        ''' </summary>
        ''' <param name="DataSet">The DataSet to structure.</param>
        ''' <param name="mode">One of the System.Data.XmlWriteMode values.</param>
        ''' <remarks>
        ''' WARNING: This is a shared helper version only.
        ''' </remarks>
        ''' <returns>The XML schema, as provided by the specified mode.</returns>
        ''' <seealso cref="DataSet.WriteXml(System.IO.TextWriter, System.Data.XmlWriteMode)" />
        Public Overloads Shared Function GetXml(ByVal DataSet As DataSet, ByVal mode As XmlWriteMode) As String
            Dim XMLSW As New StringWriter
            ' A null DataSet fails here with a NullReferenceException.
            DataSet.WriteXml(XMLSW, mode)
            Return XMLSW.ToString
        End Function


        ''' <summary>
        ''' Reads an XML schema into the system.Data.DataSet using System.TextReader
        ''' </summary>
        ''' <param name="DataSet">The DataSet to load the schema into.</param>
        ''' <param name="XML">The XML schema to load.</param>
        ''' <remarks></remarks>
        ''' <seealso cref="DataSet.ReadXml(System.IO.TextReader, System.Data.XmlReadMode)" />
        Public Overloads Shared Sub SetXML(ByVal DataSet As DataSet, ByVal XML As String)
            ' The shared default is IgnoreSchema, the same as the instance overload, so the target
            ' set must already have its tables defined.
            EnhancedDataSet.SetXML(DataSet, XML, XmlReadMode.IgnoreSchema)
        End Sub

        ''' <summary>
        ''' Reads an XML schema into the system.Data.DataSet using System.TextReader and a System.Data.XmlReadMode.
        ''' </summary>
        ''' <remarks>WARNING: This is a shared helper version only.</remarks>
        ''' <param name="DataSet">The DataSet to load the schema into.</param>
        ''' <param name="XML">The XML schema to load.</param>
        ''' <param name="mode">One of the System.Data.XmlReadMode values.</param>
        ''' <seealso cref="DataSet.ReadXml(System.IO.TextReader, System.Data.XmlReadMode)" />
        Public Overloads Shared Sub SetXML(ByVal DataSet As DataSet, ByVal XML As String, ByVal mode As XmlReadMode)
            'Load it, with Schema. pump in the data
            Dim XMLSR As New StringReader(XML)
            ' A null DataSet fails here. As with the instance version, existing rows are kept and
            ' the new data is added to them.
            DataSet.ReadXml(XMLSR, mode)
        End Sub

#End Region

#End Region

    End Class
End Namespace

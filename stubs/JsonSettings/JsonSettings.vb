' Stands in for the nucs.JsonSettings package (not served here): the settings base class that
' keeps an object's public fields in a JSON file. Only the members the program uses: FileName,
' Save and Load(Of T). The JSON work is Newtonsoft.Json's.
Namespace nucs.JsonSettings

  Public Class JsonSettings

    ''' <summary>
    ''' The file Save writes to. Load sets it to the file it read.
    ''' </summary>
    <JsonIgnore>
    Public Overridable Property FileName As String

    Private Shared ReadOnly Options As New JsonSerializerSettings With {
      .Formatting = Formatting.Indented,
      .ObjectCreationHandling = ObjectCreationHandling.Replace,
      .Converters = {New FontConverter, New ColorConverter}}

    ''' <summary>
    ''' Writes the public fields and properties of this object to FileName as JSON.
    ''' </summary>
    Public Overridable Sub Save()
      File.WriteAllText(FileName, JsonConvert.SerializeObject(Me, Options))
    End Sub

    ''' <summary>
    ''' Reads T from the JSON file at path; a missing or empty file gives a new T. Either way the
    ''' object's FileName is path, so a later Save writes there.
    ''' </summary>
    Public Shared Function Load(Of T As {JsonSettings, New})(ByVal path As String) As T
      Dim settings As T = Nothing
      If File.Exists(path) Then settings = JsonConvert.DeserializeObject(Of T)(File.ReadAllText(path), Options)
      If settings Is Nothing Then settings = New T
      settings.FileName = path
      Return settings
    End Function

    ''' <summary>
    ''' A font is kept as its family, size in points and style, e.g. {"Name":"Arial","Size":9.75,"Style":"Bold"}.
    ''' </summary>
    Private Class FontConverter
      Inherits JsonConverter(Of Font)

      Public Overrides Sub WriteJson(writer As JsonWriter, value As Font, serializer As JsonSerializer)
        If value Is Nothing Then
          writer.WriteNull()
        Else
          serializer.Serialize(writer, New With {value.Name, value.SizeInPoints, .Style = value.Style.ToString})
        End If
      End Sub

      Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Font, hasExistingValue As Boolean, serializer As JsonSerializer) As Font
        If reader.TokenType = JsonToken.Null Then Return Nothing
        Dim o = Linq.JObject.Load(reader)
        Return New Font(CStr(o("Name")), CSng(o("SizeInPoints")), [Enum].Parse(GetType(FontStyle), CStr(o("Style"))), GraphicsUnit.Point)
      End Function
    End Class

    ''' <summary>
    ''' A named colour is kept as its name ("Red", "Control"), any other as its ARGB value in hex,
    ''' e.g. "800000FF" for half-transparent blue.
    ''' </summary>
    Private Class ColorConverter
      Inherits JsonConverter(Of Color)

      Public Overrides Sub WriteJson(writer As JsonWriter, value As Color, serializer As JsonSerializer)
        writer.WriteValue(If(value.IsNamedColor, value.Name, value.ToArgb.ToString("X8")))
      End Sub

      Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Color, hasExistingValue As Boolean, serializer As JsonSerializer) As Color
        Dim text As String = CStr(reader.Value)
        Dim argb As Integer
        If Integer.TryParse(text, Globalization.NumberStyles.HexNumber, Nothing, argb) Then Return Color.FromArgb(argb)
        Return Color.FromName(text)
      End Function
    End Class
  End Class

End Namespace

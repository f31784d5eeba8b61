''' <summary>
''' Plain value record holding the settings of one display element: text and calculation strings,
''' line style and color, position, OK/NG judgement, font, number format, scale, string check and
''' unit reference. Many on/off and choice settings are held as Double.
''' </summary>
Friend Structure SettingData
  Public title As String
  Public calcstr0 As String
  Public calcstr1 As String
  Public calcstr2 As String
  Public calcstr3 As String
  Public calcstr4 As String
  Public calcstr5 As String
  Public style As Double
  Public width As Double
  Public colorKind As Double
  Public colorR As Double
  Public colorG As Double
  Public colorB As Double
  Public colorStr As String
  Public colorLow As Double
  Public colorUpp As Double
  Public type As Double
  Public positionX As Double
  Public positionY As Double
  Public calcPositionX As String
  Public calcPositionY As String

  Public setString As String

  Public calcJudge As String
  Public calcValue As String
  Public judgeLow As Double
  Public judgeUpp As Double
  Public stringOK As String
  Public stringNG As String

  Public typeDate As Double
  Public align As Double
  Public bold As Double
  Public italic As Double
  Public underline As Double
  Public strikeout As Double
  Public size As Double
  Public angle As Double
  Public integerDigit As Double
  Public decimalDigit As Double
  ''' <summary>
  ''' Assigning the structure copies its fields, but this array is a reference, so copies share the
  ''' same figure elements.
  ''' </summary>
  Public figure As Integer()

  Public dispScale As Integer
  Public scaleInterval As Double
  Public scaleLength As Double
  Public scaleUnit As Integer

  Public dispType As Integer

  Public judgeDispStr As String
  Public judgeDispLow As Double
  Public judgeDispUpp As Double


  Public strUnitNo As Integer
  Public strIdent As String
  Public strRange As Integer
  Public strlenLow As Integer
  Public strlenUpper As Integer

  Public unitNo As Integer
  Public subNo As Integer

End Structure

' Describes one configurable data item of a unit, built from the child elements of a node reached
' through a Serializer. CreateDataList reads every value up front through Serializer.GetValue and
' passes the text to the long constructor. CreateDataListDynamicBinding instead keeps each
' XmlElement, and the properties read its attributes on first access, caching the text in the
' matching field. Both factories look for a "setting" child under each element and store its path
' and element. The properties turn the stored text into typed values, with fixed fallbacks such as
' 0, -1, False or "" for missing or malformed text.
Imports System.Xml

Public Class UnitDataInfo
    ''' <summary>
    ''' Prefix joined to Ident by MessageIdent; for example, Ident "Speed" gives "DataInfo_Speed".
    ''' </summary>
    Const msgIdent As String = "DataInfo_"
    ''' <summary>
    ''' The element the properties read from lazily. Only the element-based constructor sets it; the
    ''' value-based constructor leaves it Nothing, which turns off every lazy read.
    ''' </summary>
    Dim _xmlElement As XmlElement = Nothing
    Dim _xmlSettingElement As XmlElement = Nothing
    ''' <summary>
    ''' For each text field below, Nothing means "not read yet". A lazy read stores GetAttribute's
    ''' result, which is an empty string for an absent attribute, so after the first access the
    ''' field is not Nothing and the attribute is not read again.
    ''' </summary>
    Dim _no As String = Nothing
    Dim _ident As String = Nothing
    Dim _setEnable As String = Nothing
    Dim _getEnable As String = Nothing
    Dim _multiData As String = Nothing
    Dim _multiNum As String = Nothing
    Dim _multiCalc As String = Nothing
    Dim _multiOffset As String = Nothing
    Dim _multiZeroPadding As String = Nothing
    Dim _analyzable As String = Nothing
    Dim _LowerDataIdent As String = Nothing
    Dim _UpperDataIdent As String = Nothing
    Dim _inputParam As String = Nothing
    Dim _outputParam As String = Nothing
    Dim _isGroupNode As String = Nothing
    Dim _settingNode As String = Nothing
    Dim _isActionNode As String = Nothing
    ''' <summary>
    ''' Holds a loop count as text rather than a 0/1 flag; LoopCount and IsLoopStart interpret it.
    ''' </summary>
    Dim _isLoopStart As String = Nothing
    Dim _isLoopEnd As String = Nothing
    Dim _isExpand As String = Nothing
    Dim _precondition As String = Nothing
    Dim _isSubGroupNode As String = Nothing
    Dim _editableData As String = Nothing
    Dim _editableList As String = Nothing

    ''' <summary>
    ''' Value-based constructor used by CreateDataList. Because _xmlElement stays Nothing, every
    ''' property returns or interprets exactly the text passed here. Only setEnable and getEnable
    ''' are normalized.
    ''' </summary>
    Friend Sub New(ByVal no As String, ByVal ident As String, ByVal setEnable As String, _
                    ByVal getEnable As String, _
                    ByVal multiData As String, ByVal multiNum As String, ByVal multiCalc As String, _
                    ByVal multiOffset As String, ByVal multiZeroPadding As String, _
                    ByVal analyzable As String, ByVal LowerDataIdent As String, ByVal UpperDataIdent As String, _
                    ByVal inputParam As String, ByVal outputParam As String, _
                    ByVal isGroupNode As String, ByVal isSubGroupNode As String, ByVal settingNode As String, ByVal isActionNode As String, _
                    ByVal isLoopStart As String, ByVal isLoopEnd As String, ByVal isExpand As String, _
                    ByVal precondition As String, _
                    ByVal editableData As String, ByVal editableList As String, _
                    ByVal settingNodeElement As XmlElement)
        _no = no
        _ident = ident
        ' Anything other than "1", including Nothing or "", becomes "0". DataType therefore only
        ' ever sees "0" or "1" for objects built by this constructor.
        If setEnable <> "1" Then
            _setEnable = "0"
        Else
            _setEnable = "1"
        End If
        If getEnable <> "1" Then
            _getEnable = "0"
        Else
            _getEnable = "1"
        End If

        ' The remaining values are stored as given. The properties parse or default them when they
        ' are read, not here.
        _multiData = multiData
        _multiNum = multiNum
        _multiCalc = multiCalc
        _multiOffset = multiOffset
        _multiZeroPadding = multiZeroPadding
        _analyzable = analyzable
        _LowerDataIdent = LowerDataIdent
        _UpperDataIdent = UpperDataIdent

        _inputParam = inputParam
        _outputParam = outputParam

        _isGroupNode = isGroupNode
        _settingNode = settingNode
        _isActionNode = isActionNode
        _isLoopStart = isLoopStart
        _isLoopEnd = isLoopEnd
        _isExpand = isExpand
        _precondition = precondition
        _isSubGroupNode = isSubGroupNode
        _editableData = editableData
        _editableList = editableList
        _xmlSettingElement = settingNodeElement
    End Sub

    ''' <summary>
    ''' Element-based constructor used by CreateDataListDynamicBinding. All other fields stay
    ''' Nothing, which makes each property fetch its attribute from xmlElement the first time it is
    ''' read.
    ''' </summary>
    Friend Sub New(ByVal xmlElement As XmlElement, ByVal settingNodePath As String, ByVal settingNodeElement As XmlElement)
        _xmlElement = xmlElement
        _settingNode = settingNodePath
        _xmlSettingElement = settingNodeElement
    End Sub

    ''' <summary>
    ''' Builds one item per non-Nothing child element of ChileName, with all values read
    ''' immediately. It returns Nothing only when serializer is Nothing.
    ''' </summary>
    Public Shared Function CreateDataList(ByVal serializer As Serializer, ByVal ChileName As String) As UnitDataInfo()
        ' A bound of -1 makes a zero-length array, so a node with no children yields an empty
        ' array rather than Nothing.
        Dim myData(-1) As UnitDataInfo
        If serializer Is Nothing Then
            Return Nothing
        End If

        Dim settingPath As String = ""
        Dim xmlSettingElement As XmlElement
        Dim del As String = ""

        Dim xmlElement() As XmlElement = serializer.GetChildElements(ChileName)
        If xmlElement.Length > 0 Then
            Dim i As Integer
            Dim no As String
            Dim ident As String
            Dim setEnable As String
            Dim getEnable As String
            Dim multiData As String
            Dim multiNum As String
            Dim multiCalc As String
            Dim multiOffset As String
            Dim multiZeroPadding As String
            Dim analyzable As String
            Dim lowerDataIdent As String
            Dim upperDataIdent As String
            Dim inputParam As String
            Dim outputParam As String
            Dim isGroupNode As String
            Dim isSubGroupNode As String
            Dim settingNode As String
            Dim isActionNode As String
            Dim isLoopStart As String
            Dim isLoopEnd As String
            Dim isExpand As String
            Dim precondition As String
            Dim editableData As String
            Dim editableList As String
            For i = 0 To xmlElement.Length - 1
                ' Every local is reset on each pass. This keeps a value from the previous element
                ' out of any variable that GetValue does not assign for the current one.
                no = ""
                ident = ""
                setEnable = ""
                getEnable = ""

                multiData = ""
                multiNum = ""
                multiCalc = ""
                multiOffset = ""
                multiZeroPadding = ""
                analyzable = ""
                lowerDataIdent = ""
                upperDataIdent = ""

                inputParam = ""
                outputParam = ""

                isGroupNode = ""
                isSubGroupNode = ""

                settingNode = ""
                isActionNode = ""
                isLoopStart = ""
                isLoopEnd = ""
                isExpand = ""
                precondition = ""
                editableData = ""
                editableList = ""
                del = Serializer.Delimiter

                ' Nothing entries are skipped, so the result can be shorter than the child list,
                ' and result positions need not match child positions.
                If xmlElement(i) Is Nothing Then
                    Continue For
                End If

                ' These are the same names the lazy properties use as attribute names. "isGroup",
                ' "isAction" and "isSubGroup" are read into the variables ending in Node.
                serializer.GetValue(xmlElement(i), "no", GetType(String), no)
                serializer.GetValue(xmlElement(i), "ident", GetType(String), ident)
                serializer.GetValue(xmlElement(i), "setEnable", GetType(String), setEnable)
                serializer.GetValue(xmlElement(i), "getEnable", GetType(String), getEnable)

                serializer.GetValue(xmlElement(i), "multiData", GetType(String), multiData)
                serializer.GetValue(xmlElement(i), "multiNum", GetType(String), multiNum)
                serializer.GetValue(xmlElement(i), "multiCalc", GetType(String), multiCalc)
                serializer.GetValue(xmlElement(i), "multiOffset", GetType(String), multiOffset)
                serializer.GetValue(xmlElement(i), "multiZeroPadding", GetType(String), multiZeroPadding)
                serializer.GetValue(xmlElement(i), "analyzable", GetType(String), analyzable)
                serializer.GetValue(xmlElement(i), "LowerDataIdent", GetType(String), lowerDataIdent)
                serializer.GetValue(xmlElement(i), "UpperDataIdent", GetType(String), upperDataIdent)

                serializer.GetValue(xmlElement(i), "inputParam", GetType(String), inputParam)
                serializer.GetValue(xmlElement(i), "outputParam", GetType(String), outputParam)

                serializer.GetValue(xmlElement(i), "isGroup", GetType(String), isGroupNode)
                serializer.GetValue(xmlElement(i), "isAction", GetType(String), isActionNode)
                serializer.GetValue(xmlElement(i), "isLoopStart", GetType(String), isLoopStart)
                serializer.GetValue(xmlElement(i), "isLoopEnd", GetType(String), isLoopEnd)
                serializer.GetValue(xmlElement(i), "isExpand", GetType(String), isExpand)
                serializer.GetValue(xmlElement(i), "precondition", GetType(String), precondition)
                serializer.GetValue(xmlElement(i), "isSubGroup", GetType(String), isSubGroupNode)
                serializer.GetValue(xmlElement(i), "editableData", GetType(String), editableData)
                serializer.GetValue(xmlElement(i), "editableList", GetType(String), editableList)

                ' The setting path is the parent path, the delimiter, the child element's name,
                ' the delimiter, then "setting". It is built from the element name, not from its
                ' no or ident value.
                settingPath = ChileName + del + xmlElement(i).Name + del + "setting"
                xmlSettingElement = serializer.GetElementByName(settingPath, False)
                ' Clearing the path when no element is found means SettingNode is "" exactly when
                ' SettingNodeElem is Nothing.
                If xmlSettingElement Is Nothing Then
                    settingPath = ""
                End If

                ' Grows the array by one per item. For example, at length 2, ReDim to upper bound
                ' 2 gives length 3, and the new item goes to index 2.
                ReDim Preserve myData(myData.Length)
                myData(myData.Length - 1) = New UnitDataInfo(no, ident, setEnable, getEnable, _
                                                             multiData, multiNum, multiCalc, _
                                                             multiOffset, multiZeroPadding, _
                                                             analyzable, lowerDataIdent, upperDataIdent, _
                                                             inputParam, outputParam, _
                                                             isGroupNode, isSubGroupNode, settingPath, isActionNode, _
                                                             isLoopStart, isLoopEnd, isExpand, precondition, _
                                                             editableData, editableList, _
                                                             xmlSettingElement)
            Next
        End If
        Return myData
    End Function

    ''' <summary>
    ''' Returns an empty array, not Nothing, when serializer is Nothing. Otherwise it adds one entry
    ''' per child element in order, reading nothing from the element yet; values are fetched later
    ''' by the properties.
    ''' </summary>
    Public Shared Function CreateDataListDynamicBinding(ByVal serializer As Serializer, ByVal NodePath As String) As UnitDataInfo()
        Dim objList As List(Of UnitDataInfo) = New List(Of UnitDataInfo)
        If serializer Is Nothing Then
            Return objList.ToArray()
        End If

        Dim xmlElement() As XmlElement = serializer.GetChildElements(NodePath)
        For i As Integer = 0 To xmlElement.Length - 1
            ' Uses the same setting path rule as CreateDataList, and clears the path when the
            ' setting element is absent.
            Dim curPath As String = NodePath + Serializer.Delimiter + xmlElement(i).Name + Serializer.Delimiter + "setting"
            Dim xmlElem As XmlElement = serializer.GetElementByName(curPath, False)
            If xmlElem Is Nothing Then
                curPath = ""
            End If
            objList.Add(New UnitDataInfo(xmlElement(i), curPath, xmlElem))

        Next
        Return objList.ToArray()
    End Function

    ''' <summary>
    ''' Raw text of "no". In lazy mode an absent attribute gives "", not Nothing.
    ''' </summary>
    Public ReadOnly Property StringNo() As String
        Get
            If _no Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _no = _xmlElement.GetAttribute("no")
            End If
            Return _no
        End Get
    End Property
    ''' <summary>
    ''' Converts StringNo with CInt. "12" gives 12. "" or "abc" throws and gives -1. A fractional
    ''' value such as "3.6" gives 4, because CInt rounds.
    ''' </summary>
    Public ReadOnly Property No() As Integer
        Get
            If StringNo Is Nothing Then
                Return -1
            Else
                Try
                    Return CInt(StringNo)
                Catch ex As Exception
                    Return -1
                End Try
            End If
        End Get
    End Property
    Public ReadOnly Property Ident() As String
        Get
            If _ident Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _ident = _xmlElement.GetAttribute("ident")
            End If
            If _ident Is Nothing Then
                Return ""
            Else
                Return _ident
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns "" only when StringNo is Nothing. In lazy mode StringNo is never Nothing, so the
    ''' prefix plus Ident is returned even when "no" is absent.
    ''' </summary>
    Public ReadOnly Property MessageIdent() As String
        Get
            If StringNo Is Nothing Then
                Return ""
            Else
                Return msgIdent + Ident
            End If
        End Get
    End Property
    ''' <summary>
    ''' For value-based objects this is always "0" or "1". In lazy mode the attribute text is not
    ''' normalized, so a missing attribute gives "" rather than "0", and a value such as "2" passes
    ''' through.
    ''' </summary>
    Public ReadOnly Property SetEnable() As String
        Get
            If _setEnable Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _setEnable = _xmlElement.GetAttribute("setEnable")
            End If
            If _setEnable Is Nothing Then
                Return "0"
            Else
                Return _setEnable
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same as SetEnable: normalized only for value-based objects, raw attribute text in lazy mode.
    ''' </summary>
    Public ReadOnly Property GetEnable() As String
        Get
            If _getEnable Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _getEnable = _xmlElement.GetAttribute("getEnable")
            End If
            If _getEnable Is Nothing Then
                Return "0"
            Else
                Return _getEnable
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only the exact text "1" gives True. A Nothing field compares as an empty string in Visual
    ''' Basic, so it gives False.
    ''' </summary>
    Public ReadOnly Property MultiData() As Boolean
        Get
            If _multiData Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _multiData = _xmlElement.GetAttribute("multiData")
            End If
            If _multiData <> "1" Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' "5" gives 5. "-2" is clamped to 0. "x" or "" makes CInt throw and gives 0 through the Catch.
    ''' </summary>
    Public ReadOnly Property MultiNum() As Integer
        Get
            If _multiNum Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _multiNum = _xmlElement.GetAttribute("multiNum")
            End If
            If _multiNum Is Nothing Then
                Return 0
            Else
                Try
                    Dim iMultiNum As Integer = CInt(_multiNum)
                    If iMultiNum < 0 Then
                        iMultiNum = 0
                    End If
                    Return iMultiNum
                Catch ex As Exception
                    Return 0
                End Try
            End If
        End Get
    End Property

    ''' <summary>
    ''' Parsed and clamped like MultiNum: negative or unparsable text gives 0.
    ''' </summary>
    Public ReadOnly Property MultiCalc() As Integer
        Get
            If _multiCalc Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _multiCalc = _xmlElement.GetAttribute("multiCalc")
            End If
            If _multiCalc Is Nothing Then
                Return 0
            Else
                Try
                    Dim iMultiCalc As Integer = CInt(_multiCalc)
                    If iMultiCalc < 0 Then
                        iMultiCalc = 0
                    End If
                    Return iMultiCalc
                Catch ex As Exception
                    Return 0
                End Try
            End If
        End Get
    End Property

    ''' <summary>
    ''' Parsed and clamped like MultiNum: negative or unparsable text gives 0.
    ''' </summary>
    Public ReadOnly Property MultiOffset() As Integer
        Get
            If _multiOffset Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _multiOffset = _xmlElement.GetAttribute("multiOffset")
            End If
            If _multiOffset Is Nothing Then
                Return 0
            Else
                Try
                    Dim iMultiOffset As Integer = CInt(_multiOffset)
                    If iMultiOffset < 0 Then
                        iMultiOffset = 0
                    End If
                    Return iMultiOffset
                Catch ex As Exception
                    Return 0
                End Try
            End If
        End Get
    End Property

    ''' <summary>
    ''' Behaves as a 0/1 switch. "1" gives 1, while "2", "-1" or unparsable text gives 0.
    ''' </summary>
    Public ReadOnly Property MultiZeroPadding() As Integer
        Get
            If _multiZeroPadding Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _multiZeroPadding = _xmlElement.GetAttribute("multiZeroPadding")
            End If
            If _multiZeroPadding Is Nothing Then
                Return 0
            Else
                Try
                    Dim i As Integer = CInt(_multiZeroPadding)
                    If i <> 0 And i <> 1 Then
                        i = 0
                    End If
                    Return i
                Catch ex As Exception
                    Return 0
                End Try
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only the exact text "1" gives True; absent or any other text gives False.
    ''' </summary>
    Public ReadOnly Property Analyzable() As Boolean
        Get
            If _analyzable Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _analyzable = _xmlElement.GetAttribute("analyzable")
            End If
            If _analyzable <> "1" Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns "" instead of Nothing when there is neither a stored value nor an element.
    ''' </summary>
    Public ReadOnly Property LowerDataIdent() As String
        Get
            If _LowerDataIdent Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _LowerDataIdent = _xmlElement.GetAttribute("LowerDataIdent")
            End If
            If _LowerDataIdent Is Nothing Then
                Return ""
            Else
                Return _LowerDataIdent
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns "" instead of Nothing, like LowerDataIdent.
    ''' </summary>
    Public ReadOnly Property UpperDataIdent() As String
        Get
            If _UpperDataIdent Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _UpperDataIdent = _xmlElement.GetAttribute("UpperDataIdent")
            End If
            If _UpperDataIdent Is Nothing Then
                Return ""
            Else
                Return _UpperDataIdent
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns "" instead of Nothing when there is neither a stored value nor an element.
    ''' </summary>
    Public ReadOnly Property InputParam() As String
        Get
            If _inputParam Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _inputParam = _xmlElement.GetAttribute("inputParam")
            End If
            If _inputParam Is Nothing Then
                Return ""
            Else
                Return _inputParam
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns "" instead of Nothing, like InputParam.
    ''' </summary>
    Public ReadOnly Property OutputParam() As String
        Get
            If _outputParam Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _outputParam = _xmlElement.GetAttribute("outputParam")
            End If
            If _outputParam Is Nothing Then
                Return ""
            Else
                Return _outputParam
            End If
        End Get
    End Property

    ''' <summary>
    ''' Maps the two enable flags to a control type. "1"/"0" gives OWRITE, "0"/"1" gives READ, and
    ''' "1"/"1" gives WDOWN. Every other pair, including "0"/"0" or a lazy "" with "1", keeps STR.
    ''' </summary>
    Public ReadOnly Property DataType() As Integer
        Get
            Dim num As Integer = ControlTypeEnum.STR
            If SetEnable = "1" And GetEnable = "0" Then
                num = ControlTypeEnum.OWRITE
            End If
            If SetEnable = "0" And GetEnable = "1" Then
                num = ControlTypeEnum.READ
            End If
            If SetEnable = "1" And GetEnable = "1" Then
                num = ControlTypeEnum.WDOWN
            End If
            Return num
        End Get
    End Property
    ''' <summary>
    ''' Only the exact text "1" gives True.
    ''' </summary>
    Public ReadOnly Property IsGroup() As Boolean
        Get
            If _isGroupNode Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _isGroupNode = _xmlElement.GetAttribute("isGroup")
            End If
            If _isGroupNode = "1" Then
                Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Path of this item's "setting" child, or "" when none was found. It is fixed at construction
    ''' and never read lazily.
    ''' </summary>
    Public ReadOnly Property SettingNode() As String
        Get
            Return _settingNode
        End Get
    End Property
    ''' <summary>
    ''' The "setting" child element found at construction, or Nothing when the path is "".
    ''' </summary>
    Public ReadOnly Property SettingNodeElem() As XmlElement
        Get
            Return _xmlSettingElement
        End Get
    End Property
    ''' <summary>
    ''' Only the exact text "1" gives True.
    ''' </summary>
    Public ReadOnly Property IsAction() As Boolean
        Get
            If _isActionNode Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _isActionNode = _xmlElement.GetAttribute("isAction")
            End If
            If _isActionNode = "1" Then
                Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Derived from LoopCount rather than a flag. "3" gives True, while "0", "" or non-numeric text
    ''' gives False.
    ''' </summary>
    Public ReadOnly Property IsLoopStart() As Boolean
        Get
            If LoopCount > 0 Then
                Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' IsNumeric guards the conversion, so Nothing, "" or "abc" gives -1 and "4" gives 4. A value
    ''' of 0 or -1 therefore does not start a loop.
    ''' </summary>
    Public ReadOnly Property LoopCount() As Integer
        Get
            If _isLoopStart Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _isLoopStart = _xmlElement.GetAttribute("isLoopStart")
            End If
            If IsNumeric(_isLoopStart) Then
                Return CInt(_isLoopStart)
            End If
            Return -1
        End Get
    End Property

    ''' <summary>
    ''' Only the exact text "1" gives True.
    ''' </summary>
    Public ReadOnly Property IsLoopEnd() As Boolean
        Get
            If _isLoopEnd Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _isLoopEnd = _xmlElement.GetAttribute("isLoopEnd")
            End If
            If _isLoopEnd = "1" Then
                Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Only the exact text "1" gives True.
    ''' </summary>
    Public ReadOnly Property IsExpand() As Boolean
        Get
            If _isExpand Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _isExpand = _xmlElement.GetAttribute("isExpand")
            End If
            If _isExpand = "1" Then
                Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Unlike the ident-style properties, this returns the field without substituting "". It can be
    ''' Nothing when built with Nothing and no element.
    ''' </summary>
    Public ReadOnly Property Precondition() As String
        Get
            If _precondition Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _precondition = _xmlElement.GetAttribute("precondition")
            End If
            Return _precondition
        End Get
    End Property

    ''' <summary>
    ''' Only the exact text "1" gives True.
    ''' </summary>
    Public ReadOnly Property IsSubGroup() As Boolean
        Get
            If _isSubGroupNode Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _isSubGroupNode = _xmlElement.GetAttribute("isSubGroup")
            End If
            If _isSubGroupNode = "1" Then
                Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Empty or missing data gives a one-element array that holds Ident. Otherwise the text is
    ''' split on ";". For example, "a;b" gives {"a","b"}, and "a;" gives {"a",""}. Like the other
    ''' properties, this one reads lazily from the XML element.
    ''' </summary>
    Public ReadOnly Property EditableData() As String()
        Get
            If _editableData Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _editableData = _xmlElement.GetAttribute("editableData")
            End If
            If String.IsNullOrEmpty(_editableData) Then
                Dim defVals(0) As String
                ' The fallback goes through the Ident property, so in lazy mode reading this may
                ' also trigger the read of "ident".
                defVals(0) = Ident
                Return defVals
            Else
                Return Split(_editableData, ";")
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returned as stored, with no default. It can be Nothing only when built with Nothing and no
    ''' element.
    ''' </summary>
    Public ReadOnly Property EditableList() As String
        Get
            If _editableList Is Nothing AndAlso Not (_xmlElement Is Nothing) Then
                _editableList = _xmlElement.GetAttribute("editableList")
            End If
            Return _editableList
        End Get
    End Property

End Class

''' <summary>
''' Wraps one native Macro_UI handle, created from the core number that GetCoreRANo returns, and
''' forwards program loading, saving, direct execution, subroutine calls and variable access to it.
''' Values cross the boundary through short-lived native containers. Each call creates an argument
''' array, string array or AnyType, fills it from Integer, Double or String values, makes the call,
''' copies results back into managed values, and deletes the container after the Try block on both
''' success and failure. Exceptions raised inside that work are caught and turned into an error
''' return instead of propagating. Dispose releases the handle and any dialog data the
''' three-argument constructor created, and resets both so a second Dispose does nothing.
''' </summary>
Public Class Macro_UI
    Implements IDisposable

    Private Declare Unicode Function GetCoreRANo Lib "FZ-SharedData.dll" Alias "GetCoreRANo" () As Integer
    Private Declare Unicode Function Macro_CreateMacro_UI Lib "Macro_UI.dll" Alias "Macro_CreateMacro_UI" (ByVal coreRANo As Integer) As IntPtr
    Private Declare Unicode Function Macro_CloseMacro_UI Lib "Macro_UI.dll" Alias "Macro_CloseMacro_UI" (ByVal hMacro_UI As IntPtr) As Integer
    Private Declare Unicode Function Macro_DirectExecute Lib "Macro_UI.dll" Alias "Macro_DirectExecute" (ByVal hMacro_UI As IntPtr, ByVal commandLine As String) As Integer
    Private Declare Unicode Function Macro_Gosub Lib "Macro_UI.dll" Alias "Macro_Gosub" (ByVal hMacro_UI As IntPtr, ByVal labelName As String) As Integer
    Private Declare Unicode Function Macro_Call Lib "Macro_UI.dll" Alias "Macro_Call" (ByVal hMacro_UI As IntPtr, ByVal labelName As String, ByVal hArgumentArray As IntPtr) As Integer
    Private Declare Unicode Function Macro_GetSubroutineList Lib "Macro_UI.dll" Alias "Macro_GetSubroutineList" (ByVal hMacro_UI As IntPtr, ByVal hSubroutineList As IntPtr, ByVal _option As Integer) As Integer
    Private Declare Unicode Function Macro_GetSubroutineListF Lib "Macro_UI.dll" Alias "Macro_GetSubroutineListF" (ByVal fileName As String, ByVal hSubroutineList As IntPtr, ByVal coreRANo As Integer, ByVal programLocation As Integer, ByVal _option As Integer) As Integer
    Private Declare Unicode Function Macro_SetVariable Lib "Macro_UI.dll" Alias "Macro_SetVariable" (ByVal hMacro_UI As IntPtr, ByVal variableName As String, ByVal data As String) As Integer
    Private Declare Unicode Function Macro_GetVariable Lib "Macro_UI.dll" Alias "Macro_GetVariable" (ByVal hMacro_UI As IntPtr, ByVal variableName As String, ByVal data As String, ByVal maxLength As Integer) As Integer
    Private Declare Unicode Function Macro_SetVariableA Lib "Macro_UI.dll" Alias "Macro_SetVariableA" (ByVal hMacro_UI As IntPtr, ByVal variableName As String, ByVal hData As IntPtr) As Integer
    Private Declare Unicode Function Macro_GetVariableA Lib "Macro_UI.dll" Alias "Macro_GetVariableA" (ByVal hMacro_UI As IntPtr, ByVal variableName As String, ByVal hData As IntPtr) As Integer
    Private Declare Unicode Function Macro_SaveProgram Lib "Macro_UI.dll" Alias "Macro_SaveProgram" (ByVal hMacro_UI As IntPtr, ByVal fileName As String) As Integer
    Private Declare Unicode Function Macro_LoadProgram Lib "Macro_UI.dll" Alias "Macro_LoadProgram" (ByVal hMacro_UI As IntPtr, ByVal fileName As String) As Integer
    Private Declare Unicode Function Macro_SetProgramLocation Lib "Macro_UI.dll" Alias "Macro_SetProgramLocation" (ByVal hMacro_UI As IntPtr, ByVal programLocation As Integer) As Integer
    Private Declare Unicode Function Macro_SetDialogId Lib "Macro_UI.dll" Alias "Macro_SetDialogId" (ByVal hMacro_UI As IntPtr, ByVal dialogId As String) As Integer

    Private Declare Unicode Function CreateArgumentArray Lib "Macro_UI.dll" Alias "CreateArgumentArray" (ByVal indexCount As Integer) As IntPtr
    Private Declare Unicode Function DeleteArgumentArray Lib "Macro_UI.dll" Alias "DeleteArgumentArray" (ByVal hArgumentArray As IntPtr) As Integer
    Private Declare Unicode Function SetArgumentArray_Int Lib "Macro_UI.dll" Alias "SetArgumentArray_Int" (ByVal hArgumentArray As IntPtr, ByVal indexNo As Integer, ByVal value As Integer) As Integer
    Private Declare Unicode Function SetArgumentArray_Double Lib "Macro_UI.dll" Alias "SetArgumentArray_Double" (ByVal hArgumentArray As IntPtr, ByVal indexNo As Integer, ByVal value As Double) As Integer
    Private Declare Unicode Function SetArgumentArray_String Lib "Macro_UI.dll" Alias "SetArgumentArray_String" (ByVal hArgumentArray As IntPtr, ByVal indexNo As Integer, ByVal value As String) As Integer
    Private Declare Unicode Function GetArgumentArray_Type Lib "Macro_UI.dll" Alias "GetArgumentArray_Type" (ByVal hArgumentArray As IntPtr, ByVal indexNo As Integer) As Integer
    Private Declare Unicode Function GetArgumentArray_Int Lib "Macro_UI.dll" Alias "GetArgumentArray_Int" (ByVal hArgumentArray As IntPtr, ByVal indexNo As Integer, ByRef value As Integer) As Integer
    Private Declare Unicode Function GetArgumentArray_Double Lib "Macro_UI.dll" Alias "GetArgumentArray_Double" (ByVal hArgumentArray As IntPtr, ByVal indexNo As Integer, ByRef value As Double) As Integer
    Private Declare Unicode Function GetArgumentArray_String Lib "Macro_UI.dll" Alias "GetArgumentArray_String" (ByVal hArgumentArray As IntPtr, ByVal indexNo As Integer, ByRef value As IntPtr) As Integer

    Private Declare Unicode Function CreateStringArray Lib "Macro_UI.dll" Alias "CreateStringArray" () As IntPtr
    Private Declare Unicode Function DeleteStringArray Lib "Macro_UI.dll" Alias "DeleteStringArray" (ByVal hStringArray As IntPtr) As Integer
    Private Declare Unicode Function GetStringArray_Count Lib "Macro_UI.dll" Alias "GetStringArray_Count" (ByVal hStringArray As IntPtr) As Integer
    Private Declare Unicode Function GetStringArray_String Lib "Macro_UI.dll" Alias "GetStringArray_String" (ByVal hStringArray As IntPtr, ByVal indexNo As Integer, ByRef value As IntPtr) As Integer

    Private Declare Unicode Function CreateAnyType Lib "Macro_UI.dll" Alias "CreateAnyType" () As IntPtr
    Private Declare Unicode Function DeleteAnyType Lib "Macro_UI.dll" Alias "DeleteAnyType" (ByVal hAnyType As IntPtr) As Integer
    Private Declare Unicode Function SetAnyType_Int Lib "Macro_UI.dll" Alias "SetAnyType_Int" (ByVal hAnyType As IntPtr, ByVal value As Integer) As Integer
    Private Declare Unicode Function SetAnyType_Double Lib "Macro_UI.dll" Alias "SetAnyType_Double" (ByVal hAnyType As IntPtr, ByVal value As Double) As Integer
    Private Declare Unicode Function SetAnyType_String Lib "Macro_UI.dll" Alias "SetAnyType_String" (ByVal hAnyType As IntPtr, ByVal value As String) As Integer
    Private Declare Unicode Function GetAnyType_Type Lib "Macro_UI.dll" Alias "GetAnyType_Type" (ByVal hAnyType As IntPtr) As Integer
    Private Declare Unicode Function GetAnyType_Int Lib "Macro_UI.dll" Alias "GetAnyType_Int" (ByVal hAnyType As IntPtr, ByRef value As Integer) As Integer
    Private Declare Unicode Function GetAnyType_Double Lib "Macro_UI.dll" Alias "GetAnyType_Double" (ByVal hAnyType As IntPtr, ByRef value As Double) As Integer
    Private Declare Unicode Function GetAnyType_String Lib "Macro_UI.dll" Alias "GetAnyType_String" (ByVal hAnyType As IntPtr, ByRef value As IntPtr) As Integer

    ' "ANYTYPE_TYPE_"
    Private Const T_INTEGER As Integer = 0
    ''' <summary>
    ''' With T_INTEGER above, these are the codes that GetArgumentArray_Type and GetAnyType_Type are
    ''' compared against. 0, 1 and 2 map to Integer, Double and String; any other code makes
    ''' CallSubroutine or GetVariable throw internally and fail.
    ''' </summary>
    Private Const T_DOUBLE As Integer = 1
    Private Const T_STRING As Integer = 2

    ''' <summary>
    ''' Zero until a constructor creates the handle and again after Dispose. Dispose closes it only
    ''' while it is non-zero, so a repeated Dispose never closes it twice.
    ''' </summary>
    Private hMacro_UI As IntPtr = IntPtr.Zero
    ''' <summary>
    ''' Non-empty only after the three-argument constructor's CreateDialogData succeeded; Dispose
    ''' treats non-empty as the sign that DeleteDialogData is owed.
    ''' </summary>
    Private dialogId As String = ""

    ''' <summary>
    ''' Creates only the native handle for the current core number; no program location is set and
    ''' no file is loaded here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Dim coreRANo As Integer

        ' create the Macro_UI object
        coreRANo = GetCoreRANo()
        hMacro_UI = Macro_CreateMacro_UI(coreRANo)

    End Sub

    ''' <summary>
    ''' Creates the handle, sets the program location (0 when omitted) and then loads fileName, in
    ''' that order.
    ''' </summary>
    Public Sub New(ByVal fileName As String, Optional ByVal programLocation As Integer = 0)
        MyBase.New()
        Dim coreRANo As Integer

        ' create the Macro_UI object
        coreRANo = GetCoreRANo()
        hMacro_UI = Macro_CreateMacro_UI(coreRANo)

        ' set the program location
        Macro_SetProgramLocation(hMacro_UI, programLocation)

        ' load the program
        Macro_LoadProgram(hMacro_UI, fileName)
    End Sub

    ''' <summary>
    ''' Same as the file overload, but first registers dialogId with the handle and tries to create
    ''' its dialog data.
    ''' </summary>
    Public Sub New(ByVal fileName As String, ByVal dialogId As String, Optional ByVal programLocation As Integer = 0)
        MyBase.New()
        Dim coreRANo As Integer

        ' create the Macro_UI object
        coreRANo = GetCoreRANo()
        hMacro_UI = Macro_CreateMacro_UI(coreRANo)

        ' set the dialogId
        Macro_SetDialogId(hMacro_UI, dialogId)

        ' create the dialog data
        If (dialogId <> "") AndAlso (FZ_FormBase.CreateDialogData(dialogId) = FBError.success) Then
            ' Me.dialogId is the field, because the parameter of the same name shadows it. The
            ' field is set only for a non-empty id whose CreateDialogData returned success, so
            ' Dispose deletes only dialog data made here, while Macro_SetDialogId above received
            ' the id either way.
            Me.dialogId = dialogId
        End If
        
        ' set the program location
        Macro_SetProgramLocation(hMacro_UI, programLocation)

        ' load the program
        Macro_LoadProgram(hMacro_UI, fileName)

    End Sub

    ''' <summary>
    ''' Deletes the dialog data before closing the handle. Each step clears its field afterwards, so
    ''' calling Dispose again skips both.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        If dialogId <> "" Then
            FZ_FormBase.DeleteDialogData(dialogId)
            dialogId = ""
        End If
        If hMacro_UI <> IntPtr.Zero Then
            Macro_CloseMacro_UI(hMacro_UI)
            hMacro_UI = IntPtr.Zero
        End If
    End Sub

    ''' <summary>
    ''' Passes the command line straight to the native handle and returns its status code unchanged.
    ''' </summary>
    Public Function DirectExecute(ByVal commandLine As String) As Integer
        Return Macro_DirectExecute(hMacro_UI, commandLine)
    End Function

    ''' <summary>
    ''' Returns Macro_Gosub's status unchanged; unlike CallSubroutine, no arguments are passed.
    ''' </summary>
    Public Function GotoSubroutine(ByVal labelName As String) As Integer
        Return Macro_Gosub(hMacro_UI, labelName)
    End Function

    ''' <summary>
    ''' Runs a subroutine with arguments and writes the values found in the native array after the
    ''' call back into arguments, so callers see changes by reference. Returns Macro_Call's code, or
    ''' Macro_UIError.fatal_error when any exception is raised while building or reading the array.
    ''' </summary>
    Public Function CallSubroutine(ByVal labelName As String, ByRef arguments() As Object) As Integer
        Dim hArgumentArray As IntPtr = IntPtr.Zero
        Dim ret As Integer = -1

        Try
            Dim indexCount As Integer
            ' A Nothing or empty array gives indexCount 0: no native array is created, Macro_Call
            ' receives a zero handle and nothing is read back.
            If arguments Is Nothing Then
                indexCount = 0
            Else
                indexCount = arguments.Length
            End If

            Dim i As Integer
            If indexCount > 0 Then
                ' create an argument array
                hArgumentArray = CreateArgumentArray(indexCount)

                ' A zero handle goes straight to the Catch, so Macro_Call is never reached.
                If hArgumentArray = IntPtr.Zero Then Throw New Exception

                ' set the arguments
                For i = 0 To indexCount - 1
                    ' Only boxed Integer, Double and String are accepted, checked by exact type.
                    ' For example, {5, 2.5, "a"} fills slots 0, 1 and 2 with an int, a double and
                    ' a string. A Long, a Single or a Nothing element throws, and the call returns
                    ' fatal_error without running the subroutine.
                    If TypeOf arguments(i) Is Integer Then
                        If SetArgumentArray_Int(hArgumentArray, i, CInt(arguments(i))) <> Macro_UIError.success Then Throw New Exception
                    ElseIf TypeOf arguments(i) Is Double Then
                        If SetArgumentArray_Double(hArgumentArray, i, CDbl(arguments(i))) <> Macro_UIError.success Then Throw New Exception
                    ElseIf TypeOf arguments(i) Is String Then
                        If SetArgumentArray_String(hArgumentArray, i, CStr(arguments(i))) <> Macro_UIError.success Then Throw New Exception
                    Else
                        Throw New Exception
                    End If
                Next
            Else
                hArgumentArray = IntPtr.Zero
            End If

            ' call the subroutine
            ret = Macro_Call(hMacro_UI, labelName, hArgumentArray)

            ' Each slot's new managed type follows the type code now in the native array. An
            ' element passed in as Integer comes back as a String if its code reads T_STRING.
            If hArgumentArray <> IntPtr.Zero Then
                ' get the received arguments
                Dim i_data As Integer
                Dim d_data As Double
                Dim s_data As IntPtr
                For i = 0 To indexCount - 1
                    Select Case GetArgumentArray_Type(hArgumentArray, i)
                        Case T_INTEGER
                            If GetArgumentArray_Int(hArgumentArray, i, i_data) <> Macro_UIError.success Then Throw New Exception
                            arguments(i) = i_data
                        Case T_DOUBLE
                            If GetArgumentArray_Double(hArgumentArray, i, d_data) <> Macro_UIError.success Then Throw New Exception
                            arguments(i) = d_data
                        Case T_STRING
                            If GetArgumentArray_String(hArgumentArray, i, s_data) <> Macro_UIError.success Then Throw New Exception
                            ' The string is copied into managed memory here, before
                            ' DeleteArgumentArray runs, so nothing holds on to s_data afterwards.
                            arguments(i) = Runtime.InteropServices.Marshal.PtrToStringUni(s_data)
                        Case Else
                            Throw New Exception
                    End Select
                Next
            End If

        Catch
            ' If a failure happens part-way through the read-back, slots already copied keep their
            ' new values and the rest keep what the caller passed in.
            ret = Macro_UIError.fatal_error
        End Try

        ' Placed after the Try so the array is freed on both paths; the Catch swallows every
        ' exception, so this line is always reached.
        If hArgumentArray <> IntPtr.Zero Then DeleteArgumentArray(hArgumentArray)

        Return ret
    End Function

    ''' <summary>
    ''' Fills subroutineList with the names the native handle reports for _option, copying each
    ''' native string before the container is deleted. Returns the native success code when
    ''' everything works.
    ''' </summary>
    Public Function GetSubroutineList(ByRef subroutineList() As String, Optional ByVal _option As Integer = 0) As Integer
        Dim hStringArray As IntPtr = IntPtr.Zero
        Dim ret As Integer = -1

        Try

            ' create a string array
            hStringArray = CreateStringArray()

            If hStringArray = IntPtr.Zero Then Throw New Exception

            ' call the subroutine
            ret = Macro_GetSubroutineList(hMacro_UI, hStringArray, _option)
            ' Any non-success native code is turned into an exception, so the caller gets
            ' fatal_error rather than the specific code Macro_GetSubroutineList returned.
            If ret <> Macro_UIError.success Then Throw New Exception

            ' copy the string array
            Dim i, count As Integer
            count = GetStringArray_Count(hStringArray)
            ' ReDim takes the upper bound: a count of 3 gives indexes 0 to 2, and a count of 0
            ' gives ReDim(-1), an empty array rather than Nothing.
            ReDim subroutineList(count - 1)
            Dim s_data As IntPtr
            For i = 0 To count - 1
                If GetStringArray_String(hStringArray, i, s_data) <> Macro_UIError.success Then Throw New Exception
                subroutineList(i) = Runtime.InteropServices.Marshal.PtrToStringUni(s_data)
            Next

        Catch
            ' On any failure the caller receives an empty array and loses names already copied;
            ' the result is never Nothing or a partly filled list.
            ReDim subroutineList(-1)
            ret = Macro_UIError.fatal_error
        End Try

        If hStringArray <> IntPtr.Zero Then DeleteStringArray(hStringArray)

        Return ret
    End Function

    ''' <summary>
    ''' Lists the subroutines of a program file without an instance or a loaded program. fileName,
    ''' the current core number and programLocation go straight to Macro_GetSubroutineListF, and the
    ''' result is copied, emptied on failure and freed just as in the instance overload.
    ''' </summary>
    Public Shared Function GetSubroutineList(ByVal fileName As String, ByRef subroutineList() As String, ByVal programLocation As Integer, Optional ByVal _option As Integer = 0) As Integer
        Dim hStringArray As IntPtr = IntPtr.Zero
        Dim ret As Integer = -1

        Try

            ' create a string array
            hStringArray = CreateStringArray()

            If hStringArray = IntPtr.Zero Then Throw New Exception

            ' call the subroutine
            Dim coreRANo As Integer
            coreRANo = GetCoreRANo()
            ret = Macro_GetSubroutineListF(fileName, hStringArray, coreRANo, programLocation, _option)
            If ret <> Macro_UIError.success Then Throw New Exception

            ' copy the string array
            Dim i, count As Integer
            count = GetStringArray_Count(hStringArray)
            ReDim subroutineList(count - 1)
            Dim s_data As IntPtr
            For i = 0 To count - 1
                If GetStringArray_String(hStringArray, i, s_data) <> Macro_UIError.success Then Throw New Exception
                subroutineList(i) = Runtime.InteropServices.Marshal.PtrToStringUni(s_data)
            Next

        Catch
            ReDim subroutineList(-1)
            ret = Macro_UIError.fatal_error
        End Try

        If hStringArray <> IntPtr.Zero Then DeleteStringArray(hStringArray)

        Return ret
    End Function

    ''' <summary>
    ''' Wraps data in a temporary AnyType and hands it to Macro_SetVariableA, returning that call's
    ''' code unchanged. Types other than Integer, Double and String, Nothing included, return
    ''' fatal_error before the native setter is called.
    ''' </summary>
    Public Function SetVariable(ByVal variableName As String, ByVal data As Object) As Integer
        Dim hAnyType As IntPtr = IntPtr.Zero
        Dim ret As Integer = -1

        Try

            ' create an AnyType
            hAnyType = CreateAnyType()

            If hAnyType = IntPtr.Zero Then Throw New Exception

            ' set the type
            If TypeOf data Is Integer Then
                If SetAnyType_Int(hAnyType, CInt(data)) <> Macro_UIError.success Then Throw New Exception
            ElseIf TypeOf data Is Double Then
                If SetAnyType_Double(hAnyType, CDbl(data)) <> Macro_UIError.success Then Throw New Exception
            ElseIf TypeOf data Is String Then
                If SetAnyType_String(hAnyType, CStr(data)) <> Macro_UIError.success Then Throw New Exception
            Else
                Throw New Exception
            End If

            ' call the subroutine
            ret = Macro_SetVariableA(hMacro_UI, variableName, hAnyType)

        Catch
            ret = Macro_UIError.fatal_error
        End Try

        ' Freed after the Try on both paths, as in CallSubroutine.
        If hAnyType <> IntPtr.Zero Then DeleteAnyType(hAnyType)

        Return ret
    End Function

    ''' <summary>
    ''' Reads a variable through a temporary AnyType and boxes it as Integer, Double or String
    ''' according to the type code set by Macro_GetVariableA.
    ''' </summary>
    Public Function GetVariable(ByVal variableName As String, ByRef data As Object) As Integer
        Dim hAnyType As IntPtr = IntPtr.Zero
        Dim ret As Integer = -1

        Try

            ' create an AnyType
            hAnyType = CreateAnyType()

            If hAnyType = IntPtr.Zero Then Throw New Exception

            ' call the subroutine
            ret = Macro_GetVariableA(hMacro_UI, variableName, hAnyType)
            ' Throwing here keeps the native code in ret; the Catch below rewrites ret only when
            ' it still equals success.
            If ret <> Macro_UIError.success Then Throw New Exception

            ' get the type
            Dim i_data As Integer
            Dim d_data As Double
            Dim s_data As IntPtr
            Select Case GetAnyType_Type(hAnyType)
                Case T_INTEGER
                    If GetAnyType_Int(hAnyType, i_data) <> Macro_UIError.success Then Throw New Exception
                    data = i_data
                Case T_DOUBLE
                    If GetAnyType_Double(hAnyType, d_data) <> Macro_UIError.success Then Throw New Exception
                    data = d_data
                Case T_STRING
                    If GetAnyType_String(hAnyType, s_data) <> Macro_UIError.success Then Throw New Exception
                    data = Runtime.InteropServices.Marshal.PtrToStringUni(s_data)
                Case Else
                    Throw New Exception
            End Select

        Catch
            ' data becomes an Integer 0 on every failure. If Macro_GetVariableA returned an error
            ' code, that code is returned as it is. If the call succeeded but extracting the value
            ' failed or the type code was unknown, fatal_error is returned instead.
            data = 0
            If ret = Macro_UIError.success Then ret = Macro_UIError.fatal_error
        End Try

        If hAnyType <> IntPtr.Zero Then DeleteAnyType(hAnyType)

        Return ret
    End Function

    ''' <summary>
    ''' Both pass fileName to the native handle and return its status code unchanged.
    ''' </summary>
    Public Function SaveProgram(ByVal fileName As String) As Integer
        Return Macro_SaveProgram(hMacro_UI, fileName)
    End Function

    Public Function LoadProgram(ByVal fileName As String) As Integer
        Return Macro_LoadProgram(hMacro_UI, fileName)
    End Function

End Class

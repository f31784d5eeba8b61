Imports System.Reflection

Public Class AssignFormTests
    <Fact>
    Public Sub AssignFormMadeByNameGivesBackTheAssignmentItOpensWith()
        ' The assembly is loaded by file name from the folder holding the assembly that defines
        ' Variable, so the factory is found by reflection, not through a compile-time reference.
        Dim asm As Assembly = Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(GetType(VariableManager.Variable).Assembly.Location), "VariableManager.dll"))
        Dim tp As Type = asm.GetType("VariableManager.Control.VariableFormFactory")
        Dim mi As MethodInfo = tp.GetMethod("CreateVariableAssignForm")
        ' The factory is built with its parameterless constructor and given the variable text and
        ' "*"; Using disposes the form.
        Using form As Form = DirectCast(mi.Invoke(Activator.CreateInstance(tp), New Object() {"SC.TESTDATA&(2)", "*"}), Form)
            ' The result is only known as Form, so AssignedVariable is read by name through
            ' InvokeMember.
            Assert.Equal("SC.TESTDATA&(2)", CStr(form.GetType().InvokeMember("AssignedVariable", BindingFlags.GetProperty, Nothing, form, Nothing)))
        End Using
    End Sub
End Class

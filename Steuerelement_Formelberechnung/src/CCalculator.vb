Imports System.CodeDom.Compiler
Imports System.Reflection
Imports System.Text.RegularExpressions

Namespace Steuerelement_Formelberechnung
Public Class CCalculator

    ''' <summary>
    ''' Shared fields hold the compiled assembly, type, method and instance from the most recent
    ''' successful compile; each call to Calc overwrites them.
    ''' </summary>
    Private Shared ass As [Assembly]
    Private Shared aClass As Type
    Private Shared aMethod As MethodInfo
    Private Shared obj As [Object]

    ''' <summary>
    ''' Evaluates the expression by compiling it into a generated class and invoking that class's
    ''' method; an empty string returns 0 without compiling.
    ''' </summary>
    Public Shared Function Calc(ByVal expr As String) As Double

        If expr.Length = 0 Then
            Return 0
        End If
        ' Turns decimal commas into dots, so "3,5" evaluates as 3.5; a comma between arguments
        ' also becomes a dot, so "Max(1,2)" becomes "Max(1.2)".
        expr = expr.Replace(",", ".")

        If Not Regex.IsMatch(expr, "^[0-9A-Za-z_. \t+\-*/\\^()]*$") Then
            Throw New ApplicationException("Ungültiges Zeichen im Ausdruck: " & expr)
        End If
        ' Checks each number or identifier token; an identifier passes only if it is Mod or a
        ' public static member of Math, ignoring case, so "sqrt" passes and "x" throws.
        For Each m As Match In Regex.Matches(expr, "[0-9.]+([Ee][+\-]?[0-9]+)?|[A-Za-z_]\w*")
            If Char.IsLetter(m.Value(0)) OrElse m.Value(0) = "_"c Then
                If Not String.Equals(m.Value, "Mod", StringComparison.OrdinalIgnoreCase) AndAlso _
                   GetType(Math).GetMember(m.Value, BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly Or BindingFlags.IgnoreCase).Length = 0 Then
                    Throw New ApplicationException("Unbekannter Bezeichner im Ausdruck: " & m.Value)
                End If
            End If
        Next

        Dim parameters As New CompilerParameters(Nothing, String.Empty, False)
        parameters.GenerateExecutable = False
        parameters.GenerateInMemory = True
        Dim program As String

        ' Importing System.Math lets the expression call Sqrt or use PI without a prefix.
        program = "Imports System.Math" & vbNewLine
        program += "Public Class Calculate" + vbNewLine
        program += "Public Function Calc() As Double" & vbNewLine
        ' The expression becomes the return value, so "2^3" returns 8.
        program += "Return " + expr + vbNewLine
        program += "End Function" + vbNewLine
        program += "End Class" + vbNewLine

        Dim results As CompilerResults = New VBCodeProvider().CompileAssemblyFromSource(parameters, New String() {program})

        ' Joins every compiler error, one per line, into the exception message.
        If results.Errors.Count > 0 Then
            Dim strError As String = String.Empty
            For Each anError As CompilerError In results.Errors
                strError += anError.ToString + ControlChars.CrLf
            Next

            ass = Nothing
            expr = String.Empty
            Throw New ApplicationException(strError)
        End If

        ass = results.CompiledAssembly
        aClass = ass.GetType("Calculate")
        aMethod = aClass.GetMethod("Calc")
        obj = Activator.CreateInstance(aClass)

        Return Convert.ToDouble(aMethod.Invoke(obj, Nothing))

    End Function

End Class
End Namespace

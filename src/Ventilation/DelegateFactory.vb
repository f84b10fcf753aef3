Imports System.Reflection
Imports System.Reflection.Emit

Namespace Ventilation
''' <summary>
''' Fills every static non-public field of a type with a delegate bound to one method that is
''' resolved from metadata tokens.
''' </summary>
Friend Class DelegateFactory
    Private Shared ReadOnly _moduleHandle As System.ModuleHandle

    ''' <summary>
    ''' Tokens are resolved against the first module of the executing assembly, so they must come
    ''' from this assembly.
    ''' </summary>
    Shared Sub New()
        If GetType(System.MulticastDelegate) IsNot Nothing Then
            _moduleHandle = System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).ModuleHandle
        End If
    End Sub

    ''' <summary>
    ''' Token lookup failures propagate to the caller. A field whose delegate cannot be built is
    ''' skipped and keeps its value.
    ''' </summary>
    Public Shared Sub BindStaticFieldDelegates(ByVal typeToken As Integer, ByVal methodToken As Integer, ByVal genericTypeToken As Integer)
        Dim ownerType As Type
        Dim targetMethod As MethodInfo
        Try
            ownerType = Type.GetTypeFromHandle(_moduleHandle.ResolveTypeHandle(typeToken))

            Dim method As MethodBase
            ' This value marks a call without a generic declaring type, so the method is resolved
            ' from its own token alone.
            If genericTypeToken = 16777215 Then
                method = MethodBase.GetMethodFromHandle(_moduleHandle.ResolveMethodHandle(methodToken))
            Else
                method = MethodBase.GetMethodFromHandle(_moduleHandle.ResolveMethodHandle(methodToken), _moduleHandle.ResolveTypeHandle(genericTypeToken))
            End If

            targetMethod = CType(method, MethodInfo)
        Catch
            Throw
        End Try
        ' Every matching field receives the same target method.
        For Each field As FieldInfo In ownerType.GetFields(BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.GetField)
            Try

                Dim delegate0 As [Delegate]
                ' Static methods bind directly. Instance methods need a stub that takes the
                ' instance as its first argument.
                If targetMethod.IsStatic Then
                    delegate0 = [Delegate].CreateDelegate(field.FieldType, targetMethod)
                Else
                    Dim parameters As ParameterInfo() = targetMethod.GetParameters()
                    Dim argCount As Integer = parameters.Length + 1
                    Dim argTypes As Type() = New Type(argCount - 1) {}
                    ' A value-type instance is passed by reference so the call acts on the
                    ' caller's value rather than a boxed copy.
                    If targetMethod.DeclaringType.IsValueType Then
                        argTypes(0) = targetMethod.DeclaringType.MakeByRefType()
                    Else
                        argTypes(0) = GetType(Object)
                    End If
                    Dim index As Integer
                    For index = 1 To argCount - 1
                        argTypes(index) = parameters(index - 1).ParameterType
                    Next
                    ' Tying the stub to the owner type and skipping visibility checks lets it call
                    ' non-public members.
                    Dim dynamicMethod As New DynamicMethod(String.Empty, targetMethod.ReturnType, argTypes, ownerType, True)
                    Dim il As ILGenerator = dynamicMethod.GetILGenerator()
                    il.Emit(OpCodes.Ldarg_0)
                    If argCount > 1 Then
                        il.Emit(OpCodes.Ldarg_1)
                    End If
                    If argCount > 2 Then
                        il.Emit(OpCodes.Ldarg_2)
                    End If
                    If argCount > 3 Then
                        il.Emit(OpCodes.Ldarg_3)
                    End If
                    If argCount > 4 Then

                        Dim argIndex As Integer
                        For argIndex = 4 To argCount - 1
                            il.Emit(OpCodes.Ldarg_S, argIndex)
                        Next

                    End If
                    ' The field's accessibility decides virtual dispatch: only protected-friend
                    ' fields get callvirt.
                    il.Emit(If(field.IsFamilyOrAssembly, OpCodes.Callvirt, OpCodes.Call), targetMethod)
                    il.Emit(OpCodes.Ret)
                    delegate0 = dynamicMethod.CreateDelegate(ownerType)
                End If

                ' The fields are static, so no target object is given.
                field.SetValue(Nothing, delegate0)

            Catch
            End Try
        Next
    End Sub

End Class
End Namespace

' Applies the embedded .resources data for an object's runtime type to that object and to the
' objects held in its instance fields, the way designer-generated resource code does. The entries
' are read once from the assembly's manifest stream, only to learn which keys exist, while a
' ComponentResourceManager built for the same type supplies the values. Layout is suspended on the
' target and on every child-bearing control field first, then resources are applied member by
' member, and finally to the target itself under the "$this" prefix. The suspended controls are
' then resumed in reverse field order. Any exception ends the call without being reported.
Imports System.Reflection
Imports System.Globalization
Imports System.Resources
Imports System.Threading
Imports System.IO
Imports System.ComponentModel

Namespace Loader
Public Class ResourceLoader
    ''' <summary>
    ''' The target's assembly must embed a stream named after its full type name. For type
    ''' Loader.MainForm under culture en-US, "Loader.MainForm.en-US.resources" is tried first, then
    ''' "Loader.MainForm.resources". A parent culture such as "en" is never tried.
    ''' </summary>
    Public Shared Sub load_resources(ByVal target As Object)
        Try
            ' This is paired with the ResumeLayout in the Finally block, which also runs on the
            ' early Returns when no stream or no entries are found.
            If TypeOf target Is Control Then
                CType(target, Control).SuspendLayout()
            End If
            Try
                Dim targetType As Type = target.GetType()
                Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
                Dim resourceName As String = targetType.FullName + "." + culture.Name + ".resources"
                Dim resourceStream As Stream = targetType.Assembly.GetManifestResourceStream(resourceName)
                If resourceStream Is Nothing Then
                    resourceStream = targetType.Assembly.GetManifestResourceStream(targetType.FullName + ".resources")
                End If
                If resourceStream Is Nothing Then
                    Return
                End If
                Dim resources As New ResourceSet(resourceStream)
                Dim enumerator As IDictionaryEnumerator = resources.GetEnumerator()
                ' The keys are copied so that later ContainsKey checks can tell whether a
                ' collection item has a resource before GetObject is called for it.
                Dim entries As New Hashtable()
                While enumerator.MoveNext()
                    entries.Add(enumerator.Key, enumerator.Value)
                End While
                resources.Close()
                If entries.Count = 0 Then
                    Return
                End If
                Dim fields As FieldInfo()
                ' For components, each class from the runtime type up to, but not including,
                ' Component contributes its declared fields, so fields of intermediate base
                ' classes are included. The first pass only counts them, so the second pass can
                ' fill an array of exactly that size.
                If TypeOf target Is Component Then
                    Dim fieldCount As Integer = 0
                    Dim currentType As Type = targetType

                    While currentType IsNot Nothing
                        Dim declared As FieldInfo() = currentType.GetFields(BindingFlags.Instance Or BindingFlags.DeclaredOnly Or BindingFlags.NonPublic Or BindingFlags.Public)
                        fieldCount += declared.Length
                        currentType = currentType.BaseType

                        If currentType Is GetType(Component) Then
                            Exit While
                        End If
                    End While
                    ' A count of zero gives FieldInfo(-1), which is a valid empty array in VB.
                    fields = New FieldInfo(fieldCount - 1) {}
                    currentType = targetType
                    fieldCount = 0
                    While currentType IsNot Nothing
                        Dim declaredFields As FieldInfo() = currentType.GetFields(BindingFlags.Instance Or BindingFlags.DeclaredOnly Or BindingFlags.NonPublic Or BindingFlags.Public)
                        Dim index As Integer = 0
                        While index < declaredFields.Length
                            fields(fieldCount) = declaredFields(index)
                            fieldCount += 1
                            index += 1
                        End While
                        currentType = currentType.BaseType

                        If currentType Is GetType(Component) Then
                            Exit While
                        End If
                    End While
                Else
                    ' Non-components get only the fields declared on their exact type, not those
                    ' inherited.
                    fields = targetType.GetFields(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                End If
                ' The condition here matches the resume loop below, so each control suspended here
                ' is later resumed.
                Dim suspendIndex As Integer = 0
                While suspendIndex < fields.Length
                    Dim suspendField As FieldInfo = fields(suspendIndex)
                    If suspendField.FieldType.IsClass Then
                        Dim suspendValue As Object = suspendField.GetValue(target)
                        If suspendValue IsNot Nothing AndAlso TypeOf suspendValue Is Control Then
                            Dim suspendControl As Control = CType(suspendValue, Control)
                            If suspendControl.Controls.Count > 0 Then
                                suspendControl.SuspendLayout()
                            End If
                        End If
                    End If
                    suspendIndex += 1
                End While
                ' The manager resolves values through the standard culture fallback, independently
                ' of the stream read above.
                Dim manager As New ComponentResourceManager(targetType)
                Dim fieldIndex As Integer = 0
                While fieldIndex < fields.Length
                    Dim field As FieldInfo = fields(fieldIndex)
                    ' Fields marked NonSerialized and value-type fields are skipped.
                    If Not field.IsNotSerialized AndAlso field.FieldType.IsClass Then
                        Dim member As Object = field.GetValue(target)
                        If member IsNot Nothing Then
                            ' Resource keys are prefixed with a member name, found in this order:
                            ' the object's string Name property, then a target property returning
                            ' this same instance, then the field name.
                            Dim nameProperty As PropertyInfo = member.GetType().GetProperty("Name", GetType(String))
                            Dim memberName As String = Nothing
                            If nameProperty IsNot Nothing Then
                                Try
                                    memberName = CType(nameProperty.GetValue(member, Nothing), String)
                                Catch
                                End Try
                            End If
                            If memberName Is Nothing OrElse memberName = "" Then
                                Dim properties As PropertyInfo() = targetType.GetProperties(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                                Dim propertyIndex As Integer = 0
                                While propertyIndex < properties.Length
                                    Dim getter As MethodInfo = properties(propertyIndex).GetGetMethod(True)
                                    ' The return type must equal the member's exact runtime type,
                                    ' so a property declared as a base type never matches. Only
                                    ' properties declared on the target's own type are searched.
                                    If getter IsNot Nothing AndAlso getter.ReturnType Is member.GetType() AndAlso getter.GetParameters().Length = 0 Then
                                        Dim propertyValue As Object = getter.Invoke(target, Nothing)
                                        If propertyValue Is member Then
                                            memberName = properties(propertyIndex).Name
                                            Exit While
                                        End If
                                    End If
                                    propertyIndex += 1
                                End While
                            End If
                            If memberName Is Nothing OrElse memberName = "" Then
                                memberName = field.Name
                            End If
                            If memberName IsNot Nothing AndAlso memberName <> "" Then
                                manager.ApplyResources(member, memberName)
                                Dim descriptors As PropertyDescriptorCollection = TypeDescriptor.GetProperties(member)
                                Dim descriptorIndex As Integer = 0
                                While descriptorIndex < descriptors.Count
                                    Dim descriptor As PropertyDescriptor = descriptors(descriptorIndex)

                                    ' Items of content-serialized IList properties are stored
                                    ' under indexed keys, and the first item has no suffix. For
                                    ' memberName comboBox1 and property Items, index 0 uses
                                    ' "comboBox1.Items" and index 2 uses "comboBox1.Items2".
                                    If descriptor.SerializationVisibility = DesignerSerializationVisibility.Content Then
                                        Dim collection As Object = descriptor.GetValue(member)
                                        If TypeOf collection Is IList Then
                                            Dim itemIndex As Integer = 0
                                            While itemIndex < CType(collection, IList).Count
                                                Dim key As String = memberName & "." & descriptor.Name
                                                If itemIndex > 0 Then
                                                    key = key & itemIndex.ToString()
                                                End If
                                                If entries.ContainsKey(key) Then
                                                    Dim item As Object = manager.GetObject(key)
                                                    Try
                                                        ' If an assignment fails, that item is skipped and
                                                        ' the loop carries on with the rest.
                                                        CType(collection, IList).Item(itemIndex) = item
                                                    Catch
                                                    End Try
                                                End If
                                                itemIndex += 1
                                            End While
                                        End If
                                    End If
                                    descriptorIndex += 1
                                End While
                            End If
                        End If
                    End If
                    fieldIndex += 1
                End While
                Try
                    ' "$this" is the key prefix for the target's own properties. A failure here
                    ' still lets AutoScaleDimensions and the resume loop run.
                    manager.ApplyResources(target, "$this")
                Catch
                End Try

                ' The value is applied only when it is stored as a Size, and it is converted to
                ' SizeF. The cast requires the target to be a ContainerControl; otherwise the
                ' outer Catch ends the call.
                If entries.ContainsKey("$this.AutoScaleDimensions") Then
                    Dim scale As Object = manager.GetObject("$this.AutoScaleDimensions")
                    If TypeOf scale Is Size Then
                        CType(target, ContainerControl).AutoScaleDimensions = New SizeF(CType(scale, Size).Width, CType(scale, Size).Height)
                    End If
                End If

                ' The array is walked from last to first, and each control gets
                ' ResumeLayout(False) followed by an explicit PerformLayout.
                Dim resumeIndex As Integer = fields.Length - 1
                While resumeIndex >= 0
                    Dim resumeField As FieldInfo = fields(resumeIndex)
                    If resumeField.FieldType.IsClass Then
                        Dim resumeValue As Object = resumeField.GetValue(target)
                        If resumeValue IsNot Nothing AndAlso TypeOf resumeValue Is Control Then
                            Dim resumeControl As Control = CType(resumeValue, Control)
                            If resumeControl.Controls.Count > 0 Then
                                resumeControl.ResumeLayout(False)
                                resumeControl.PerformLayout()
                            End If
                        End If
                    End If
                    resumeIndex -= 1
                End While
            Finally
                ' With False, no layout is forced on the target itself here.
                If TypeOf target Is Control Then
                    CType(target, Control).ResumeLayout(False)
                End If
            End Try
        Catch
        End Try
    End Sub
End Class
End Namespace

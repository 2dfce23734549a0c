Imports System.IO
Imports System.Reflection

Namespace R_Common
''' <summary>
''' ini class factory baru
''' K : key type  , buat nama class nya
''' R : return type
''' penggunaan : Contoh 
''' 
''' ------------------------------------
''' 
''' dim factory as R_Factory(Of string,string)     : ini buat class factory itu sendiri, bisa nanti di singleton kan jadi satu instance. 
''' 
''' factory.register(poKey, poRegisterDTO) : poKey = nama class , poRegisterDTO = isinya dll directory,class dll name , name space classnya , isi terserah aja entah 
''' satu dll isinya banyak class itu kita punya 4 attribut jadi bisa satu dicabang beda , jd bisa atu dlllsama directory sama cabang tapi beda nama class dll,
''' </summary>
''' <typeparam name="K"></typeparam>
''' <typeparam name="R"></typeparam>
''' <remarks></remarks>
Public Class R_Factory(Of K, R)

    Private _FactoryRegisters As Dictionary(Of K, R_FactoryRegisterDTO) = New Dictionary(Of K, R_FactoryRegisterDTO)

    ''' <summary>
    ''' Registering a key that already exists replaces its earlier entry, so the last registration
    ''' wins.
    ''' </summary>
    Public Sub R_Register(ByVal poKey As K, ByVal poRegisterDTO As R_FactoryRegisterDTO)
        If _FactoryRegisters.ContainsKey(poKey) Then
            _FactoryRegisters(poKey) = poRegisterDTO
        Else
            _FactoryRegisters.Add(poKey, poRegisterDTO)
        End If
    End Sub

    ''' <summary>
    ''' Any failure, including an unregistered key, a missing file, a missing class or a failing
    ''' constructor, is added to an R_Exception rather than escaping directly.
    ''' </summary>
    Public Function R_CreateInstance(ByVal poKey As K, Optional ByVal paParameters() As Object = Nothing) As R
        Dim loEx As New R_Exception
        Dim loFoundRegister As R_FactoryRegisterDTO
        Dim loResult As R

        Try
            If _FactoryRegisters.ContainsKey(poKey) = False Then
                Throw New Exception("Key " & poKey.ToString.Trim & " not registered yet")
            End If
            loFoundRegister = _FactoryRegisters(poKey)

            ' The created object is converted to R here, so a registered class that is not an R
            ' fails at this point and is collected like the other errors.
            loResult = _DynamicLoadObject(loFoundRegister.DllDirectory, loFoundRegister.DllName, loFoundRegister.DllNameSpace, loFoundRegister.DllClassName, paParameters)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    Private Shared Function _DynamicLoadObject(ByVal pcDllDir As String,
                                               ByVal pcDllName As String,
                                               Optional ByVal pcNameSpace As String = Nothing,
                                               Optional ByVal pcObjectName As String = Nothing,
                                               Optional ByVal paParameters() As Object = Nothing) As Object

        Dim lcDllFile As String
        Dim lcObjectName As String
        Dim lcNameSpace As String
        Dim loAsm As System.Reflection.Assembly
        Dim loResult As Object = Nothing
        Dim loType As Type

        Try
            ' With no namespace, the DLL name is used. With no class name either, the namespace is
            ' used again. For example, DllName "Sales" with both empty looks up type
            ' "Sales.Sales".
            If String.IsNullOrEmpty(pcNameSpace) = True Then
                lcNameSpace = pcDllName.Trim
            Else
                lcNameSpace = pcNameSpace.Trim
            End If

            If String.IsNullOrEmpty(pcObjectName) = True Then
                lcObjectName = lcNameSpace
            Else
                lcObjectName = pcObjectName.Trim
            End If

            ' cari assembly di apdomain, atau bapenuh cabang cari d folder terprecise
            loAsm = _GetAssemblyFromDomain(pcDllName.Trim)
            If loAsm Is Nothing Then
                lcDllFile = Path.Combine(pcDllDir, pcDllName.Trim & ".dll")
                If File.Exists(lcDllFile) = True Then
                    loAsm = System.Reflection.Assembly.LoadFrom(lcDllFile)
                Else
                    Throw New Exception("File " & lcDllFile.Trim & " not found")
                End If
            End If

            ' The type lookup ignores case and returns Nothing instead of throwing.
            loType = loAsm.GetType(lcNameSpace & "." & lcObjectName, False, True)
            If loType Is Nothing Then
                Throw New Exception("Class " & lcNameSpace.Trim & "." & lcObjectName.Trim & " not found")
            End If

            ' The parameters must match a public constructor of the type. Nothing selects the
            ' parameterless constructor.
            loResult = Activator.CreateInstance(loType, paParameters)

        Catch ex As Exception
            Throw ex
        End Try

        Return loResult
    End Function

    ''' <summary>
    ''' Matches by simple name only, ignoring version and case. If several are loaded, the first one
    ''' found wins.
    ''' </summary>
    Private Shared Function _GetAssemblyFromDomain(ByVal pcAssemblyName As String) As Assembly

        Dim loAsm As Assembly = Nothing


        loAsm = AppDomain.CurrentDomain.GetAssemblies.Where(Function(x)
                                                                Return x.GetName.Name.Equals(pcAssemblyName.Trim, StringComparison.InvariantCultureIgnoreCase)
                                                            End Function).FirstOrDefault

        Return loAsm
    End Function

End Class
End Namespace

' Stand-in for the outside beWISE library, which no registry serves. Each named value lives in a
' plain-text file of its own, in the folder that the environment variable BEWISE_DIR names, else in
' a beWISE folder under the temp folder, so that other programs on this machine can read and write
' it. Only the members that HANS calls are here.

Public Enum enum_TYPES
    REAL
End Enum

Public Interface Functions
    Function New_var_STRING(ByVal Name As String) As var_STRING
    Function New_var_INTEGER(ByVal Name As String) As var_INTEGER
    Function New_obj_LIST(ByVal Name As String) As obj_LIST
End Interface

Public Class FunctionsClass
    Implements Functions

    Public Function New_var_STRING(ByVal Name As String) As var_STRING Implements Functions.New_var_STRING
        Return New var_STRING(Store.PathOf(Name))
    End Function

    Public Function New_var_INTEGER(ByVal Name As String) As var_INTEGER Implements Functions.New_var_INTEGER
        Return New var_INTEGER(Store.PathOf(Name))
    End Function

    ' The list's own name is not part of the names of its entries.
    Public Function New_obj_LIST(ByVal Name As String) As obj_LIST Implements Functions.New_obj_LIST
        Return New obj_LIST
    End Function
End Class

Friend Module Store
    Public Function PathOf(ByVal Name As String) As String
        Dim Folder As String = Environment.GetEnvironmentVariable("BEWISE_DIR")
        If String.IsNullOrEmpty(Folder) Then Folder = Path.Combine(Path.GetTempPath(), "beWISE")
        Directory.CreateDirectory(Folder)
        Return Path.Combine(Folder, Name)
    End Function

    Public Sub Write(ByVal FileName As String, ByVal Value As Object)
        File.WriteAllText(FileName, Convert.ToString(Value, CultureInfo.InvariantCulture))
    End Sub
End Module

''' <summary>A shared string. Changed is raised, on the creating thread's SynchronizationContext,
''' whenever the value in the file differs from the one last seen, whoever wrote it.</summary>
Public Class var_STRING
    Private ReadOnly FileName As String
    Private ReadOnly Context As SynchronizationContext
    Private ReadOnly Poll As Timer
    Private LastSeen As String = ""

    Public Event Changed()

    Friend Sub New(ByVal FileName As String)
        Me.FileName = FileName : Store.Write(FileName, "")
        Context = If(SynchronizationContext.Current, New SynchronizationContext)
        Poll = New Timer(AddressOf Check, Nothing, 100, 100)
    End Sub

    Public ReadOnly Property Value() As String
        Get
            Return File.ReadAllText(FileName)
        End Get
    End Property

    Private Sub Check(ByVal State As Object)
        Dim Latest As String = Value
        If Latest <> LastSeen Then
            LastSeen = Latest
            Context.Post(Sub(Unused) RaiseEvent Changed(), Nothing)
        End If
    End Sub
End Class

Public Class var_INTEGER
    Private ReadOnly FileName As String

    Friend Sub New(ByVal FileName As String)
        Me.FileName = FileName : Store.Write(FileName, 0)
    End Sub

    Public Property Value() As Integer
        Get
            Return Integer.Parse(File.ReadAllText(FileName), CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As Integer)
            Store.Write(FileName, value)
        End Set
    End Property
End Class

''' <summary>Named, typed entries, each in its own file. FindFirst and FindNext step through the
''' entries whose names start with Filter; varType and varValue read and write the current one.</summary>
Public Class obj_LIST
    Private ReadOnly Files As New List(Of String)
    Private ReadOnly Types As New List(Of enum_TYPES)
    Private Current As Integer = -1

    Public Property Filter As String = ""

    Friend Sub New()
    End Sub

    Public Sub Create(ByVal Name As String, ByVal Type As enum_TYPES, ByVal Value As Object)
        Files.Add(Store.PathOf(Name)) : Types.Add(Type)
        Store.Write(Files(Files.Count - 1), CSng(Value))
    End Sub

    Public Function FindFirst() As Boolean
        Current = -1
        Return FindNext()
    End Function

    Public Function FindNext() As Boolean
        Do
            Current += 1
        Loop While Current < Files.Count AndAlso Not Path.GetFileName(Files(Current)).StartsWith(Filter, StringComparison.Ordinal)
        Return varIsValid
    End Function

    Public ReadOnly Property varIsValid() As Boolean
        Get
            Return Current >= 0 AndAlso Current < Files.Count
        End Get
    End Property

    Public ReadOnly Property varType() As enum_TYPES
        Get
            Return Types(Current)
        End Get
    End Property

    ' REAL is the only type, so every value is stored as a Single.
    Public WriteOnly Property varValue() As Object
        Set(ByVal value As Object)
            Store.Write(Files(Current), CSng(value))
        End Set
    End Property
End Class

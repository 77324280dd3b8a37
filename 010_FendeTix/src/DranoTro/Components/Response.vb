' Carries the outcome of a data operation: a TheRequestResponse code that starts as True, an
' optional numeric ID and GUID, and up to two returned objects. ToArray and ToSerializedArray
' flatten it into a five-slot Object array in a fixed order. FromSerializedArray rebuilds a
' Response from such an array, deserializing slot 3 into a type the caller gives. ToErrorMessage
' turns the code into text through dtFunctions.ErrorGenerator.
Namespace DranoTro.Components
<Serializable()>
Public Class Response

    Private varResponse As TheRequestResponse = TheRequestResponse.True
    Private varReturnObject As Object
    Private varReturnGUID As String
    Private varReturnID As Integer
    Private varReturnObject2 As Object


#Region " Methods "

#Region " Constructors "

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Response As TheRequestResponse)
        Me.Response = Response
    End Sub

    Public Sub New(ByVal Response As TheRequestResponse, ByVal ReturnID As Integer)
        Me.Response = Response
        Me.ReturnID = ReturnID
    End Sub

    Public Sub New(ByVal Response As TheRequestResponse, ByVal ReturnID As Integer, ByVal ReturnGUID As String)
        Me.Response = Response
        Me.ReturnID = ReturnID
        Me.ReturnGUID = ReturnGUID
    End Sub

    Public Sub New(ByVal Response As TheRequestResponse, ByVal ReturnID As Integer, ByVal ReturnGUID As String, ByVal ReturnObject As Object)
        Me.Response = Response
        Me.ReturnID = ReturnID
        Me.ReturnGUID = ReturnGUID
        Me.ReturnObject = ReturnObject
    End Sub

#End Region

    ''' <summary>
    ''' The slots are, in order, the code as Integer, ReturnID, ReturnGUID, ReturnObject and
    ''' ReturnObject2. The checks against Nothing are value comparisons, so a ReturnID of 0 and a
    ''' ReturnGUID that is Nothing or empty both go in as Nothing.
    ''' </summary>
    Public Function ToArray() As Object()
        Dim objAL As New ArrayList
        objAL.Add(CInt(Me.Response))

        If (Me.ReturnID <> Nothing) Then
            objAL.Add(Me.ReturnID)
        Else
            objAL.Add(Nothing)
        End If

        If (Me.ReturnGUID <> Nothing) Then
            objAL.Add(Me.ReturnGUID)
        Else
            objAL.Add(Nothing)
        End If

        If (Me.ReturnObject IsNot Nothing) Then
            objAL.Add(Me.ReturnObject)
        Else
            objAL.Add(Nothing)
        End If

        If (Me.ReturnObject2 IsNot Nothing) Then
            objAL.Add(Me.ReturnObject2)
        Else
            objAL.Add(Nothing)
        End If

        Return objAL.ToArray(GetType(Object))
    End Function

    ''' <summary>
    ''' Same layout as ToArray except slot 3, which holds ReturnObject serialized by
    ''' dtFunctions.GetSerializedClass using its runtime type; ReturnObject2 is stored as it is.
    ''' </summary>
    Public Function ToSerializedArray() As Object()
        Dim objAL As New ArrayList
        objAL.Add(CInt(Me.Response))

        If (Me.ReturnID <> Nothing) Then
            objAL.Add(Me.ReturnID)
        Else
            objAL.Add(Nothing)
        End If

        If (Me.ReturnGUID <> Nothing) Then
            objAL.Add(Me.ReturnGUID)
        Else
            objAL.Add(Nothing)
        End If

        If (Me.ReturnObject IsNot Nothing) Then
            objAL.Add(dtFunctions.GetSerializedClass(Me.ReturnObject, Me.ReturnObject.GetType))
        Else
            objAL.Add(Nothing)
        End If

        If (Me.ReturnObject2 IsNot Nothing) Then
            objAL.Add(Me.ReturnObject2)
        Else
            objAL.Add(Nothing)
        End If

        Return objAL.ToArray(GetType(Object))
    End Function

    Public Function ToErrorMessage() As String
        Return ToErrorMessage(Me.Response)
    End Function

    Public Shared Function ToErrorMessage(ByVal RequestResponse As TheRequestResponse) As String
        Return dtFunctions.ErrorGenerator(RequestResponse)
    End Function

#End Region

#Region " Properties "

    Public Property Response() As TheRequestResponse
        Get
            Return Me.varResponse
        End Get
        Set(ByVal value As TheRequestResponse)
            Me.varResponse = value
        End Set
    End Property

    ''' <summary>
    ''' The property is typed ObjectParent while the backing field is Object, so every value set or
    ''' read here passes through a conversion to ObjectParent.
    ''' </summary>
    Public Property ReturnObject() As ObjectParent
        Get
            Return Me.varReturnObject
        End Get
        Set(ByVal value As ObjectParent)
            Me.varReturnObject = value
        End Set
    End Property


    Public Property ReturnGUID() As String
        Get
            Return Me.varReturnGUID
        End Get
        Set(ByVal value As String)
            Me.varReturnGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Neither this field nor ObjectParent is written by ToArray or ToSerializedArray, and
    ''' XmlIgnore keeps both out of XML serialization.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public OnDiskObjectParent As ObjectParent

    <Xml.Serialization.XmlIgnore()> _
    Public ObjectParent As ObjectParent

    ''' <summary>
    ''' Reads only the slots the array has, so a shorter array leaves later members at their
    ''' defaults. Slot 1 passes through CInt, which turns a Nothing back into 0. Slot 3 must hold
    ''' serialized text for SerializeToType. A Nothing array yields a Response of Unknown.
    ''' </summary>
    Public Shared Function FromSerializedArray(ByVal Objects() As Object, ByVal SerializeToType As Type) As Response
        If (Objects IsNot Nothing) Then
            Dim mResponse As New Response
            If (Objects.Length > 0) Then
                mResponse.Response = CInt(Objects(0))
            End If

            If (Objects.Length > 1) Then
                mResponse.ReturnID = CInt(Objects(1))
            End If

            If (Objects.Length > 2) Then
                mResponse.ReturnGUID = CStr(Objects(2))
            End If

            If (Objects.Length > 3) Then
                mResponse.ReturnObject = dtFunctions.GetDeserializedClass(CStr(Objects(3)), SerializeToType)
            End If

            If (Objects.Length > 4) Then
                mResponse.ReturnObject2 = CObj(Objects(4))
            End If
            Return mResponse
        Else
            Return New Response(TheRequestResponse.Unknown)
        End If


    End Function

    Public Property ReturnID() As Integer
        Get
            Return Me.varReturnID
        End Get
        Set(ByVal value As Integer)
            Me.varReturnID = value
        End Set
    End Property


    Public Property ReturnObject2() As Object
        Get
            Return Me.varReturnObject2
        End Get
        Set(ByVal value As Object)
            Me.varReturnObject2 = CObj(value)
        End Set
    End Property

#End Region

End Class

End Namespace

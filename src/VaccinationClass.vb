''' <summary>
''' Holds the four text fields of one vaccination record (pet name, vaccine, date given and vet),
''' each behind a get/set property with no checks. Every field starts as an empty string, so a
''' record added but never filled still formats without null. DateGiven stays plain text and is
''' neither parsed nor checked.
''' </summary>
Public Class VaccinationClass

    Private strName As String = String.Empty
    Private strVaccine As String = String.Empty
    Private strDate As String = String.Empty
    Private strVet As String = String.Empty

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Public Property Vaccine() As String
        Get
            Return strVaccine
        End Get
        Set(ByVal value As String)
            strVaccine = value
        End Set
    End Property

    Public Property DateGiven() As String
        Get
            Return strDate
        End Get
        Set(ByVal value As String)
            strDate = value
        End Set
    End Property

    Public Property Vet() As String
        Get
            Return strVet
        End Get
        Set(ByVal value As String)
            strVet = value
        End Set
    End Property

End Class

<Serializable()> _
<System.Xml.Serialization.XmlType([TypeName]:="ErrorCode")> _
Public Enum ErrorCode
    ''' <summary>
    ''' Values are explicit, so adding a code never shifts the others. New codes fit between 16 and
    ''' 255.
    ''' </summary>
    Success = 0
    NotAuthorized = 1
    InvalidActivationKey = 2
    InvalidStationNumber = 3
    DatabaseError = 4
    NotFound = 5
    ItemDoesNotExist = 6
    RecordExists = 7
    LoadAlreadyOpened = 8
    MultipleLocationsRecords = 9
    LoadAlreadyCompleted = 10
    LoadDoesNotExist = 11
    SerialNumberNotInShipment = 12
    ServerFault = 13
    NoResponse = 14
    BaseNotAuthorized = 15
    TxError = 16
    Unknown = 255
End Enum

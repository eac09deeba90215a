' An observable list of price lists, with change notifications and no members of its own.
Option Strict Off
Option Explicit On
Imports System.Collections.ObjectModel
Namespace TYPES
<Serializable()> _
Public Class TINVPricelistCollObsType : Inherits ObservableCollection(Of TINVPricelistType)

End Class
End Namespace

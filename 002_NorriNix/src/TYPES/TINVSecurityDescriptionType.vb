' Registers invoicing permissions with the base security description when an instance is built:
' four for the invoice overview and two for price groups per category. Each entry carries a right
' code, title, description, key uid and right id, and is added under its key uid.
Option Strict Off
Option Explicit On
Namespace TYPES
Public Class TINVSecurityDescriptionType
    Inherits LyMNM_TYPES.TYPES.MNMSecurityDescriptionType

    Public Sub New()
        ' The base constructor runs first, so the base is set up before AddSecurityInfo is called.
        MyBase.New()

        'START: INVOverview Security
        Dim lInvent As LyMNM_TYPES.TYPES.MNMSecurityInfoType = Nothing

        ' A new MNMSecurityInfoType is created for each entry, so no two registered entries share
        ' one object.
        lInvent = New LyMNM_TYPES.TYPES.MNMSecurityInfoType()
        lInvent.RightCd = "INV_RGT_INVOVWOPEN"
        lInvent.KeyDescription = "The currently logged on user can open invoice overview"
        lInvent.KeyTitle = "Open orders"
        ' This key uid literal equals MNMInvoiceOverview.CanOpen, and the ones below match their
        ' constants in MNMInvoiceOverview and MNMCategoryPriceGroups. Because they are written out
        ' here rather than referenced, a change on either side must be copied to the other by
        ' hand.
        lInvent.KeyUid = "{860C42E6-4E7D-4ECD-A924-919935297985}"
        lInvent.RightId = 0
        MyBase.AddSecurityInfo(lInvent.KeyUid, lInvent)

        lInvent = New LyMNM_TYPES.TYPES.MNMSecurityInfoType()
        lInvent.RightCd = "INV_RGT_INVOVWEDIT"
        lInvent.KeyDescription = "The currently logged on user can edit invoice documents"
        lInvent.KeyTitle = "Edit orders"
        lInvent.KeyUid = "{6E470200-C5D7-4DC9-9748-1213F5C960A3}"
        lInvent.RightId = 0
        MyBase.AddSecurityInfo(lInvent.KeyUid, lInvent)

        lInvent = New LyMNM_TYPES.TYPES.MNMSecurityInfoType()
        lInvent.RightCd = "INV_RGT_CANINVOICEOV"
        lInvent.KeyDescription = "The currently logged can print the invoice overview report"
        lInvent.KeyTitle = "Print invoice overview"
        lInvent.KeyUid = "{1B84EB52-B43F-4B78-8E2F-DC49F5E5552B}"
        lInvent.RightId = 0
        MyBase.AddSecurityInfo(lInvent.KeyUid, lInvent)

        lInvent = New LyMNM_TYPES.TYPES.MNMSecurityInfoType()
        lInvent.RightCd = "INV_RGT_CANPRINTCFG"
        lInvent.KeyDescription = "The currently logged can configure printers."
        lInvent.KeyTitle = "Manage printer"
        lInvent.KeyUid = "{01FCC213-1782-4515-B725-B8DEC85FABFA}"
        lInvent.RightId = 0
        MyBase.AddSecurityInfo(lInvent.KeyUid, lInvent)

        'START: MNMCategoryPriceGroups Security
        lInvent = New LyMNM_TYPES.TYPES.MNMSecurityInfoType()
        lInvent.RightCd = "INVCatGroup_Open"
        lInvent.KeyDescription = "The currently logged on user can open price group per category"
        lInvent.KeyTitle = "Open price group per category"
        lInvent.KeyUid = "{9E6831DD-A4E4-4B93-84BB-FE69AAA3561B}"
        ' The invoice overview entries all use right id 0, while the price group entries use 100
        ' and 101.
        lInvent.RightId = 100
        MyBase.AddSecurityInfo(lInvent.KeyUid, lInvent)

        lInvent = New LyMNM_TYPES.TYPES.MNMSecurityInfoType()
        lInvent.RightCd = "INVCatGroup_Edit"
        lInvent.KeyDescription = "The currently logged on user can edit price group per category"
        lInvent.KeyTitle = "Edit price group per category"
        lInvent.KeyUid = "{D5145816-EAAE-4FB9-BED5-E4559CB9DBBE}"
        lInvent.RightId = 101
        MyBase.AddSecurityInfo(lInvent.KeyUid, lInvent)
        'END: MNMCategoryPriceGroups Security

    End Sub

End Class
End Namespace

''' <summary>
''' Screen groups checked by SysFunc.ScrAccess. Each value is the group the screens it opens
''' check inside (for example FrmApType checks 10), so a user's rights for a group govern both
''' the menu item and the buttons of its screens.
''' </summary>
Public Enum EnumScrId
    System_Configuration = 1
    Terminal_Setup = 5
    Truck_Owners = 7
    Vendor_Setup = 10
    ' The payables reports open no screen that checks a group of its own, so they share the
    ' payables group.
    Vendor_Reports = 10
End Enum

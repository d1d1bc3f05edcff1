Imports BL.ValrabexXML
Imports BL.ValrabexXML.Devices

Partial Public Class _Default
    Inherits BasePage


End Class

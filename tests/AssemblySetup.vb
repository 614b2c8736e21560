Imports NUnit.Framework

' The forms under test need a single-threaded apartment, as on Windows.
<Assembly: Apartment(Threading.ApartmentState.STA)>

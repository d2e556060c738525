<html><body>You are connected to SydaVan's server. Latest versions: Lanrora QuickNotes1.0.0.4, SydaVan Contacts1.0.0.1, Lanrora SoftwareUpdater1.0.0.0</body></html>

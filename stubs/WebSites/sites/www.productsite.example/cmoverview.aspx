<html><body>SydaVan Contacts: contacts in groups.</body></html>

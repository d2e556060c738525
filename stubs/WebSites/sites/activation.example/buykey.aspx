<html><body>Buy a SydaVan Contacts product key.</body></html>

<html><body>Buy a Lanrora QuickNotes product key.</body></html>

<html><body>Lanrora QuickNotes: a tabbed note editor.</body></html>

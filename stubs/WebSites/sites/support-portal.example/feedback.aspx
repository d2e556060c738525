<html><body>Send us your feedback.</body></html>

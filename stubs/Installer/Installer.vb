' Stand-in for the updates' installer (LanroraSoftwareUpdater.msi), which can't be had here. The web
' sites stand-in serves this program under the installer's name: Mono's Process.Start runs a managed
' program whatever its name, so the updater's Process.Start(updatepath) starts it. It installs
' nothing: it says so and ends.
Module Installer

    Sub Main()
        Console.WriteLine("Installer stand-in: there is nothing to install.")
    End Sub

End Module

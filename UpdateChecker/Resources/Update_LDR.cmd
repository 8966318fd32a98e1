@echo off
rem update_LDR.cmd: installs the update packages of the folder LDR with DISM
rem Work_Folder holds the folders Normal and LDR, Option names the system to update
setlocal
cd /d "%~dp0"
rem ------------------------------------------------------------------------
        set Work_Folder=.
rem running system: DISM needs administrator rights
        net session >nul 2>&1
        if errorlevel 1 echo Run this file as administrator! & pause & exit /b 1
        set Option=/online
        echo Installing the LDR updates into the running system
rem ------------------------------------------------------------------------
        for %%f in ("%Work_Folder%\LDR\*.msu" "%Work_Folder%\LDR\*.cab") do (
            echo %%~nxf
            dism %Option% /add-package /packagepath:"%%f" /quiet /norestart
        )

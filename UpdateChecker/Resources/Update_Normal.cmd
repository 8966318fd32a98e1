@echo off
rem update_Normal.cmd: installs the update packages of the folder Normal with DISM
rem Work_Folder holds the folders Normal and LDR, Option names the system to update
setlocal
cd /d "%~dp0"
rem ------------------------------------------------------------------------
        set Work_Folder=.
rem running system: DISM needs administrator rights
        net session >nul 2>&1
        if errorlevel 1 echo Run this file as administrator! & pause & exit /b 1
        set Option=/online
        echo Installing the Normal updates into the running system
rem ------------------------------------------------------------------------
        for %%f in ("%Work_Folder%\Normal\*.msu" "%Work_Folder%\Normal\*.cab") do (
            echo %%~nxf
            dism %Option% /add-package /packagepath:"%%f" /quiet /norestart
        )

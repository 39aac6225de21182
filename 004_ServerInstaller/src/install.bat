@echo off
rem Registers the server that server.dll names, beside this file, with the .NET Framework's RegAsm.
set /p server=<"%~dp0server.dll"
"%windir%\Microsoft.NET\Framework\v4.0.30319\RegAsm.exe" /codebase "%~dp0%server%"

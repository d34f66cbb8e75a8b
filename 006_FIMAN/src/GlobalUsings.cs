// The parts use each other's classes across the namespaces FIMAN and FENROLOR without naming them.
global using FIMAN;
global using FENROLOR;

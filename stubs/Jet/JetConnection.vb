' Jet stand-in: to come.

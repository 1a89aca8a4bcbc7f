-- ynp3.mdw: Jet-Arbeitsgruppendatei. SQLite kennt keine Benutzerverwaltung; die Datei muss nur vorhanden sein.
PRAGMA user_version = 1;

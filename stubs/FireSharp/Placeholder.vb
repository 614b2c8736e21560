' (placeholder, replaced by the stand-in's own files)

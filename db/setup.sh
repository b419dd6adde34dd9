echo no db yet

int SHFileOperationA(void *p){return 1;}
